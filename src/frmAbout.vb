''' <summary>
''' Shows the product name, version and description taken from the assembly information, and closes
''' on OK.
''' </summary>
Public Class frmAbout

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Name, version and description as the assembly gives them.
        With My.Application.Info
            Me.Text = "About " & .ProductName
            ' Two line breaks leave a blank line between the version and the description.
            Me.lblInfo.Text = .ProductName & vbCrLf & "Version " & .Version.ToString() & vbCrLf & vbCrLf & .Description
        End With
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
End Class
