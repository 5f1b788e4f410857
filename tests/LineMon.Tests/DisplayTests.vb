''' <summary>
''' Shown clears the window and feeds one chunk, "A", CR LF and DEL, through updateTextBox under
''' each display mode: unchanged, as Unicode control pictures, or as space-separated hex bytes.
''' </summary>
Public Class DisplayTests
    Inherits clsFormTest

    Private Function Shown(ByVal mode As RadioButton) As String
        mode.PerformClick()
        Main.btnClear.PerformClick()
        Main.updateTextBox("A" & vbCrLf & Chr(127))
        Return Main.txtRxData.Text
    End Function

    <Fact>
    Public Sub DisplayModesShowChunkAsSentAsControlPicturesOrHex()
        Assert.Equal("A" & vbCrLf & Chr(127), Shown(Main.rbModeNoTranslation))
        Assert.Equal("A" & ChrW(&H240D) & ChrW(&H240A) & ChrW(&H2421), Shown(Main.rbModeTranslateControlCodes))
        Assert.Equal("41 0D 0A 7F ", Shown(Main.rbModeHex))
    End Sub

End Class
