''' <summary>
''' Lets the user copy the database file to a chosen place under a suggested date-stamped name. It
''' remembers the chosen folder as the next starting folder, and Escape or the close button
''' dismisses the form.
''' </summary>
Public Class frmBackup

    Private Sub btnBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackup.Click
        Dim dialog As New SaveFileDialog
        dialog.Filter = "MS Access Database|*.mdb"
        dialog.Title = "Save an Access Database File"
        ' The yyyyMMdd date stamp gives each day's backup a distinct default name.
        dialog.FileName = "KLab" + OurDateFormat(Date.Today, "yyyyMMdd") + ".mdb"
        dialog.InitialDirectory = Get_Setting("BackupPath", "BackupPath", "", 1, 0, 0, 0, 0)
        If dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Passing True overwrites an existing file with the same name instead of failing.
            System.IO.File.Copy(OledbName, dialog.FileName, True)
            ' Only the folder is stored, so the next backup dialog opens there.
            Set_Setting("BackupPath", "BackupPath", System.IO.Path.GetDirectoryName(dialog.FileName), 1, 0, 0, 0)
            MessageBox.Show("Successfully Backup Database.")
        End If
        ' This also runs after a cancel, so the form closes either way.
        Me.Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmBackup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Escape goes through the close button's handler, so both close the form the same way.
            btnClose_Click(Me, EventArgs.Empty)
        End If
    End Sub

End Class
