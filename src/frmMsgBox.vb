''' <summary>
''' Shows a message box whose title and text come from two public fields, read once when the form
''' loads, and closes on OK.
''' </summary>
Public Class frmMsgBox

    ' Set by the caller before ShowDialog.
    Public TextToShow As String
    Public TitleToShow As String

    Private Sub frmMsgBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = TitleToShow
        Me.lblMessage.Text = TextToShow
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
End Class
