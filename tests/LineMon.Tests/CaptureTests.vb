''' <summary>
''' Drives capture through the main menu and checks the status bar and the file after each start,
''' stop and append. SetFile answers the save dialog by typing into its file-name box and pressing
''' Save. The file gets each chunk with its timestamp prefix but without the hex translation shown
''' in the window.
''' </summary>
Public Class CaptureTests
    Inherits clsFormTest

    ''' <summary>
    ''' File > Capture > Set File, typing fileName into the save dialog.
    ''' </summary>
    Private Sub SetFile(ByVal fileName As String)
        Answer(Sub() Main.SetFileToolStripMenuItem.PerformClick(),
               Sub(f)
                   ' The dialog's file-name box is found by the default name it shows.
                   Find(Of ComboBox)(f, "LineMon.txt").Text = fileName
                   Find(Of Button)(f, "Save").PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub CaptureWritesUntranslatedChunksToTheFile()
        Dim Folder As String = IO.Path.Combine(IO.Path.GetTempPath, IO.Path.GetRandomFileName)
        Dim FileName As String = IO.Path.Combine(Folder, "capture.txt")
        IO.Directory.CreateDirectory(Folder)
        IO.File.WriteAllText(FileName, "old")
        SetFile(FileName)
        Assert.Equal(FileName, Main.tsslFileName.Text)

        Main.StartOverwriteToolStripMenuItem.PerformClick()
        Assert.Equal("Capture on", Main.tsslLogState.Text)
        ' Start Overwrite empties the file at once, so the "old" text is gone before any data
        ' arrives.
        Assert.Equal("", IO.File.ReadAllText(FileName))

        Main.rbModeHex.PerformClick()
        Click(Main.ckbTimestamp)
        Main.TimestampFormat = "<None>"
        Main.TimestampTermination = "> "
        Main.updateTextBox("a" & vbCr)
        ' With hex display and format "<None>", the termination "> " is still prefixed; the window
        ' shows "> a" CR as the hex bytes 3E 20 61 0D.
        Assert.Equal("3E 20 61 0D ", Main.txtRxData.Text)
        Assert.Equal("> a" & vbCr, IO.File.ReadAllText(FileName))

        Main.StopToolStripMenuItem.PerformClick()
        Assert.Equal("No capture", Main.tsslLogState.Text)
        Main.updateTextBox("b")
        ' After Stop, chunk "b" is displayed but not written.
        Assert.Equal("> a" & vbCr, IO.File.ReadAllText(FileName))

        Main.StartAppendToolStripMenuItem.PerformClick()
        Main.updateTextBox("c")
        ' Start Append keeps the earlier contents and adds "> c" after them.
        Assert.Equal("> a" & vbCr & "> c", IO.File.ReadAllText(FileName))
        Main.StopToolStripMenuItem.PerformClick()
        IO.Directory.Delete(Folder, True)
    End Sub

    <Fact>
    Public Sub CaptureFileThatCannotOpenGivesErrorBox()
        Dim Folder As String = IO.Path.Combine(IO.Path.GetTempPath, IO.Path.GetRandomFileName)
        IO.Directory.CreateDirectory(Folder)
        SetFile(IO.Path.Combine(Folder, "capture.txt"))
        ' Removing the folder after the file is chosen makes the open fail on start; the status
        ' then reads "Capture off", not the "No capture" shown after Stop.
        IO.Directory.Delete(Folder)

        Dim Box As String = Answer(Sub() Main.StartOverwriteToolStripMenuItem.PerformClick())
        Assert.StartsWith("File Error: Can't open file.", Box)
        Assert.Equal("Capture off", Main.tsslLogState.Text)
    End Sub

End Class
