Public Class frmCLIString


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmCLIString_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Activated runs each time this dialog regains focus, so the text is reloaded from
        ' frmSetSettings.CLIString and reselected every time.
        Me.txtCLIString.Text = frmSetSettings.CLIString
        Me.txtCLIString.Focus()
        'I want to highlight everything that is inside the text box
        Me.txtCLIString.SelectAll()
    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        'Copy the string to the Windows clipboard
        Clipboard.SetDataObject(Me.txtCLIString.Text)
    End Sub
End Class
