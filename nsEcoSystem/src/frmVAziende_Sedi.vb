' Shows the rows of aziende_sedi in a grid sorted by nRiga. It also lets the user add a branch by
' opening the company edit form for the company id received as the form parameter. The grid is
' reloaded after setup and again after that form is opened.
Imports nsClient
Imports nsControls
Imports ns
Imports ns.ndGen
Imports System.Collections.Generic
Imports Microsoft.Practices.Unity

Public Class frmVAziende_Sedi

  Private WithEvents dgv As clsGriglia
  ''' <summary>
  ''' Stays 0 when no parameter is passed, and then the New menu does nothing.
  ''' </summary>
  Private idAziende As Long

  Protected Overrides Sub fnInitialize()

    If Not IsNothing(s.parametro) Then
      idAziende = s.parametro
    End If

    dgv = ui.BuildUp(Of ndGriglia)(Me.dgvControl).p

    frmModType = GetType(frmMAziende)

    dgv.ndDataSource = New clsDataSourceSQL(db, "select * from aziende_sedi", 1000)
    ndNomeTabella = "aziende_sedi"

    fnInitializeControls(dgv, Me.pnl, Me.mnu)

    dgv.fnInitialize()

    ' The order is set before the first refresh, so the initial load already uses it.
    dgv.setOrderBy(, "nRiga")

    dgv.fnRefresh()


  End Sub

  Protected Overrides Sub fnMnuNuovoClick()
    If idAziende <= 0 Then Exit Sub

    Dim hParameters As New Dictionary(Of String, Object)(New clsCaseInsensitiveEqualityComparer)

    ' The edit form receives the key "sedi" with no value. The comparer makes lookups of that key
    ' case-insensitive.
    hParameters.Add("sedi", Nothing)

    app.frm.fnApriFormMod_Modifica("aziende", idAziende, GetType(frmMAziende), , hParameters, Me, True)

    dgv.fnRefresh()

  End Sub

  Private Sub btnAggiorna_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAggiorna.Click
    aggiorna(frmAvvio)
  End Sub
End Class
