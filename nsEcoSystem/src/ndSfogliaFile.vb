''' <summary>
''' A user control that forwards label text, font, width, alignment, multiline and bound field name
''' straight to the child control ndNomeFile, so it holds no state of its own. Clicking the child's
''' browse icon shows dlgFile and, on OK, writes the chosen path into the child. The open button
''' passes the child's text to Process.Start. EndInit, run after designer setup, fixes the bound
''' field name.
''' </summary>
Public Class ndSfogliaFile

  Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit

  End Sub

  Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
    If Not DesignMode Then
      ' At run time only, an empty field name falls back to the control's Name, so a control named
      ' "txtModello" with no ndNomeCampo binds to "txtModello".
      ndNomeFile.ndNomeCampo = IIf(ndNomeCampo = "", Name, ndNomeCampo)
    End If
  End Sub

  <System.ComponentModel.DefaultValue("")> _
  Public Property ndLblText() As String
    Get
      Return ndNomeFile.ndLblText
    End Get
    Set(ByVal value As String)
      ndNomeFile.ndLblText = value
    End Set
  End Property

  <System.ComponentModel.DefaultValue(False)> _
  Public Property ndMultiLine() As Boolean
    Get
      Return ndNomeFile.ndMultiLine
    End Get
    Set(ByVal value As Boolean)
      ndNomeFile.ndMultiLine = value
    End Set
  End Property

  <System.ComponentModel.DefaultValue(HorizontalAlignment.Left)> _
  Public Property ndTextAlign() As HorizontalAlignment
    Get
      Return ndNomeFile.ndTextAlign
    End Get
    Set(ByVal value As HorizontalAlignment)
      ndNomeFile.ndTextAlign = value
    End Set
  End Property

  Public Property ndLblFont() As Font
    Get
      Return ndNomeFile.ndLblFont
    End Get
    Set(ByVal value As Font)
      ndNomeFile.ndLblFont = value
    End Set
  End Property

  <System.ComponentModel.DefaultValue(150)> _
  Public Property ndLblWidth() As Integer
    Get
      Return ndNomeFile.ndLblWidth
    End Get
    Set(ByVal value As Integer)
      ndNomeFile.ndLblWidth = value
    End Set
  End Property

  <System.ComponentModel.DefaultValue("")> _
  Public Property ndNomeCampo() As String
    Get
      Return ndNomeFile.ndStato.origineDati.nomeCampo
    End Get
    Set(ByVal value As String)
      ndNomeFile.ndStato.origineDati.nomeCampo = value
    End Set
  End Property

  Private Sub modello_evIcoSfogliaClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ndNomeFile.evIcoSfogliaClick
    ' Cancelling the dialog leaves the current value unchanged.
    If dlgFile.ShowDialog() = DialogResult.OK Then ndNomeFile.setDataValue(dlgFile.FileName)
  End Sub

  Private Sub btnApriModello_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApri.Click
    Try
      ' Any failure here, such as an empty path or a missing file, is caught below and shown in a
      ' message box rather than raised.
      System.Diagnostics.Process.Start(ndNomeFile.Text)
    Catch ex As Exception
      MsgBox("Apertura modello fallita: " & ex.Message, MsgBoxStyle.Information, "Attenzione")
    End Try
  End Sub
End Class
