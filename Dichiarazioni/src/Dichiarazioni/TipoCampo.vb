Namespace Dichiarazioni


    ''' <summary>
    ''' Interfaccia che uniforma le proprietà e le funzioni dei tipi di dato
    ''' utilizzati nel programma
    ''' </summary>
    Public Interface TipoCampo

        ''' <summary>
        ''' Proprietà in lettura che restituisce in numero di caratteri che occorrono
        ''' per rappresentare sotto forma di stringa il valore contenuto dal campo
        ''' </summary>
        ReadOnly Property LungStringa As Integer


        ''' <summary>
        ''' Proprietà in lettura che restituisce il valore contenuto dal campo
        ''' sotto forma di stringa.
        ''' </summary>
        ReadOnly Property Stringa As String


        ''' <summary>
        ''' Proprietà che contiene il valore predefinito inserito nel campo
        ''' </summary>
        Property Valore As Object


        ''' <summary>
        ''' Proprietà che definisce il nome predefinito del campo
        ''' </summary>
        Property Nome As String

    End Interface


End Namespace
