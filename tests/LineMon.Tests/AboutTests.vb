''' <summary>
''' Clicks the About menu item inside Answer, which reads the title and version labels and presses
''' OK; their text must match the assembly's version, and the box must end hidden.
''' </summary>
Public Class AboutTests
    Inherits clsFormTest

    <Fact>
    Public Sub AboutBoxShowsVersionAndClosesOnOK()
        Dim Shown As String = ""
        Dim Box As AboutBox = Nothing
        Answer(Sub() Main.AboutToolStripMenuItem.PerformClick(),
               Sub(f)
                   Box = f
                   Shown = Box.lblTitle.Text & " " & Box.lblVersion.Text
                   Box.btnOK.PerformClick()
               End Sub)
        Assert.Equal("LineMon Version " & GetType(frmMain).Assembly.GetName.Version.ToString, Shown)
        Assert.False(Box.Visible)
    End Sub

End Class
