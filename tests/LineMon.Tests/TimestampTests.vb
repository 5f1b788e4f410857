''' <summary>
''' Walks the timestamp options through frmTimestampFormat. SetFormat opens the dialog, finds its
''' single open instance, lets the test set controls and closes it, and Received clears the window
''' and shows one chunk. Each step checks the prefix updateTextBox puts before the chunk, and that
''' Cancel keeps the last values.
''' </summary>
Public Class TimestampTests
    Inherits clsFormTest

    ''' <summary>
    ''' Opens Configure > Timestamp Format, lets choose set it up, and clicks OK or Cancel.
    ''' </summary>
    Private Function SetFormat(ByVal choose As Action(Of frmTimestampFormat), Optional ByVal ok As Boolean = True) As frmTimestampFormat
        Main.tsmiTimestampFormat.PerformClick()
        ' The click returns with the dialog still open, so it is shown without blocking, and
        ' exactly one instance must exist.
        Dim f As frmTimestampFormat = Application.OpenForms.OfType(Of frmTimestampFormat).Single
        choose(f)
        If ok Then f.btnOK.PerformClick() Else f.btnCancel.PerformClick()
        Pump(50)
        Return f
    End Function

    Private Function Received(ByVal s As String) As String
        Main.btnClear.PerformClick()
        Main.updateTextBox(s)
        Return Main.txtRxData.Text
    End Function

    <Fact>
    Public Sub TimestampPutsChosenFormatBeforeEachChunk()
        Assert.Equal("data", Received("data"))
        Click(Main.ckbTimestamp)
        Assert.True(Main.ckbTimestamp.Checked)

        SetFormat(Sub(f)
                      Assert.Equal(Main.TimestampFormat, f.cboFormat.SelectedItem)
                      Assert.Equal(Main.TimestampTermination, f.txtTermination.Text)
                      f.cboFormat.SelectedItem = "HH:mm:ss"
                      f.txtTermination.Text = " | "
                      f.ckbFractionalSeconds.Checked = True
                  End Sub)
        ' Two fractional digits follow the seconds when fractional seconds are checked.
        Assert.Matches("^\d\d:\d\d:\d\d\.\d\d \| data$", Received("data"))

        SetFormat(Sub(f) f.cboFormat.SelectedItem = "<DecimalYearDay>")
        Assert.Matches("^\d{1,3}\.\d{7} \| data$", Received("data"))

        SetFormat(Sub(f) f.cboFormat.SelectedItem = "<None>")
        Assert.Equal(" | data", Received("data"))

        SetFormat(Sub(f)
                      f.cboFormat.SelectedItem = "HH:mm:ss"
                      f.txtTermination.Text = "changed"
                  End Sub, ok:=False)
        ' Cancel left the format at "<None>" and the termination at " | ".
        Assert.Equal(" | data", Received("data"))

        Click(Main.ckbTimestamp)
        Assert.Equal("data", Received("data"))
    End Sub

End Class
