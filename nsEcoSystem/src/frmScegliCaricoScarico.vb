''' <summary>
''' Dialog that stores the pressed button's choice in a public field and closes; the caller reads
''' that field afterwards.
''' </summary>
Public Class frmScegliCaricoScarico
  Public Enum enScelta
    annulla = 0
    carico = 1
    recupero = 2
    scarico = 3
  End Enum
  ''' <summary>
  ''' Stays annulla if the form closes without any of the three buttons.
  ''' </summary>
  Public ndScelta As enScelta = enScelta.annulla
  Private Sub btnCarico_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCarico.Click
    ndScelta = enScelta.carico
    Me.Close()
  End Sub

  Private Sub btnRecupero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecupero.Click
    ndScelta = enScelta.recupero
    Me.Close()
  End Sub

  Private Sub btnScarico_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScarico.Click
    ndScelta = enScelta.scarico
    Me.Close()
  End Sub
End Class
