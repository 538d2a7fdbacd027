''' <summary>
''' Shared globals: client folder path, application object and local database.
''' </summary>
Module modAvvio

  Public Const clientiFolder = "D:\ndCRM\Materiale Cliente"
  Public ROFP As ZENLEVIO.clsFP
  Public app As clsApp
  Public dbLocal as nsClient.clsSqlDb_Client

End Module
