Public Class frmTimestampFormat

    ' === INTERNAL DATA ===

    Private TimestampFormatList As New clsTimeStampFormat

    Private Sub frmTimestampFormat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The form is closed by OK and Cancel, so every opening is a new instance and shows
        ' frmMain's current values.
        cboFormat.Items.AddRange(TimestampFormatList.Items.ToArray)
        cboFormat.SelectedItem = frmMain.TimestampFormat
        txtTermination.Text = frmMain.TimestampTermination
        ckbFractionalSeconds.Checked = frmMain.TimestampFractionalSeconds

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' frmMain reads these again for every received chunk.
        frmMain.TimestampFormat = cboFormat.Text
        frmMain.TimestampTermination = txtTermination.Text
        frmMain.TimestampFractionalSeconds = ckbFractionalSeconds.Checked
        Me.Close()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.Close()

    End Sub

End Class
