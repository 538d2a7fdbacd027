''' <summary>
''' Fills two parallel address groups, the sl and ul fields, from a record picked in a frmVComuni
''' lookup. Each browse-icon handler opens that lookup, takes the id it returns, looks up the
''' matching comuni row and copies its CAP, comune, provincia, ISTAT codes and frazione into its own
''' group.
''' </summary>
Public Class frmMDefaultValue


  Protected Overrides Sub fnInitialize()
    MyBase.fnInitialize()


  End Sub



  Private Sub slCAP_evIcoSfogliaClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles slCAP.evIcoSfogliaClick
    Dim result As Long
    Dim rLista() As DataRow

    result = app.frm.fnApriFormVista_Ricerca(GetType(frmVComuni), Nothing, Me)
    ' Only a positive id triggers the lookup; zero or less leaves all six fields unchanged, and
    ' the first matching row is used.
    If result > 0 Then
      rLista = l.comuni.fnFind("id", result.ToString, Nothing)

      slCAP.Text = rLista(0)("CAP")
      slComune.Text = rLista(0)("comune")
      slProvincia.Text = rLista(0)("provincia")
      slIstatComune.Text = rLista(0)("istatComune")
      slIstatProvincia.Text = rLista(0)("istatProvincia")
      slIndirizzo.Text = rLista(0)("frazione")
    End If

  End Sub

  Private Sub ulCAP_evIcoSfogliaClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ulCAP.evIcoSfogliaClick
    Dim result As Long
    Dim rLista() As DataRow

    result = app.frm.fnApriFormVista_Ricerca(GetType(frmVComuni), Nothing, Me)
    ' Same flow as the sl handler but writes into the ul group, with the frazione column going
    ' into ulIndirizzo.
    If result > 0 Then
      rLista = l.comuni.fnFind("id", result.ToString, Nothing)

      ulCAP.Text = rLista(0)("CAP")
      ulComune.Text = rLista(0)("comune")
      ulProvincia.Text = rLista(0)("provincia")
      ulIstatComune.Text = rLista(0)("istatComune")
      ulIstatProvincia.Text = rLista(0)("istatProvincia")
      ulIndirizzo.Text = rLista(0)("frazione")
    End If

  End Sub
End Class
