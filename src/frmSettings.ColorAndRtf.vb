' Restores the form's default background color and converts a rich text box's lines to plain text.
Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form

    Private Sub btnDefaultApplicationBackColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDefaultApplicationBackColor.Click
        Me.rdbBackColor.Checked = False
        Me.pnLSettings.BackColor = DefaultApplicationBackColor
        Me.BackColor = DefaultApplicationBackColor
    End Sub

    Private Function RTFToPlainText(rtfbox As RichTextBox) As String
        Dim str As String = String.Empty
        For Each line As String In rtfbox.Lines
            ' Every line, the last included, gains a trailing CR-LF, and a box with no lines
            ' returns an empty string.
            str += line & vbCrLf
        Next
        Return str
    End Function

End Class
