''' <summary>
''' Checks Clear and the font and window-color dialogs, answering each dialog through Answer. The
''' font dialog's controls are found by content: the size list holding "14" or "8", and the color
''' combo inside the Effects group. Apply must change the font while the dialog is still open,
''' Cancel must keep the earlier size, and OK in the color dialog must set the window's background.
''' </summary>
Public Class OutputWindowTests
    Inherits clsFormTest

    <Fact>
    Public Sub ClearFontAndWindowColorChangeTheOutputWindow()
        Main.updateTextBox("some text")
        Main.btnClear.PerformClick()
        Assert.Equal("", Main.txtRxData.Text)

        Dim Applied As Single
        Answer(Sub() Main.tsmiConfigureFont.PerformClick(),
               Sub(f)
                   Dim Sizes As ListBox = f.Controls.OfType(Of ListBox).First(Function(l) l.FindStringExact("14") >= 0)
                   Sizes.SelectedIndex = Sizes.FindStringExact("14")
                   Dim Colors As ComboBox = Find(Of ComboBox)(Find(Of GroupBox)(f, "Effects"))
                   Colors.SelectedIndex = Colors.FindStringExact("Red")
                   Find(Of Button)(f, "Apply").PerformClick()
                   Applied = Main.txtRxData.Font.SizeInPoints
                   Find(Of Button)(f, "OK").PerformClick()
               End Sub)
        ' Read inside the dialog, before OK, so it shows that Apply alone changed the font.
        Assert.Equal(14, Applied, 0)
        Assert.Equal(14, Main.txtRxData.Font.SizeInPoints, 0)
        Assert.Equal(Color.Red.ToArgb, Main.txtRxData.ForeColor.ToArgb)

        Answer(Sub() Main.tsmiConfigureFont.PerformClick(),
               Sub(f)
                   Dim Sizes As ListBox = f.Controls.OfType(Of ListBox).First(Function(l) l.FindStringExact("8") >= 0)
                   Sizes.SelectedIndex = Sizes.FindStringExact("8")
                   Find(Of Button)(f, "Cancel").PerformClick()
               End Sub)
        ' The 8 chosen before Cancel is not applied.
        Assert.Equal(14, Main.txtRxData.Font.SizeInPoints, 0)

        Answer(Sub() Main.TsmiConfigureWindowColorToolStripMenuItem.PerformClick(),
               Sub(f)
                   ' Red, green and blue are the right-hand column of boxes.
                   Dim Boxes As List(Of TextBox) = f.Controls.OfType(Of TextBox).ToList
                   ' Sorting by Top gives the order in which the values 0, 128 and 255 are set
                   ' below.
                   Dim Rgb As List(Of TextBox) = Boxes.Where(Function(b) b.Left = Boxes.Max(Function(x) x.Left)).OrderBy(Function(b) b.Top).ToList
                   For i As Integer = 0 To 2
                       ' Typed: the dialog takes a text change only after a key press.
                       GetType(Control).GetMethod("OnKeyPress", cFlags).Invoke(Rgb(i), {New KeyPressEventArgs("0"c)})
                       Rgb(i).Text = {"0", "128", "255"}(i)
                   Next
                   Find(Of Button)(f, "OK").PerformClick()
               End Sub)
        ' The result 0, 128, 255 shows that each box was read in that order.
        Assert.Equal(Color.FromArgb(0, 128, 255).ToArgb, Main.txtRxData.BackColor.ToArgb)
    End Sub

End Class
