''' <summary>
''' Builds a command line for SubDirectoryCleanup.exe from this form's text boxes, check boxes and
''' size-unit combo box. The browse buttons fill the folder and log-file boxes through dialogs, and
''' key filters keep the numeric boxes to digits. Generating, from the button or the menu, runs
''' sGenerateCLIString. It first turns the log size into bytes in the shared FileSize field through
''' sCalculateBytes. It then appends one switch for each filled box or ticked option to the public
''' CLIString and shows frmCLIString modally. Clearing resets every input and puts the unit back on
''' its first entry.
''' </summary>
Public Class frmSetSettings

    ''' <summary>
    ''' Rebuilt from the start string each time sGenerateCLIString runs, and fully filled before
    ''' frmCLIString is shown.
    ''' </summary>
    Public CLIString As String
    ''' <summary>
    ''' Log size limit in bytes, set by sCalculateBytes, or set to 0 when the size box is empty; a
    ''' value of 0 leaves out /logsize.
    ''' </summary>
    Public FileSize As Long


    Private Sub frmSetSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Starts on the first unit entry, the same state that sClearAllSettings restores, so the
        ' unit combo box has a selection when sCalculateBytes reads it.
        ComboBox1.SelectedIndex = 0

    End Sub

    Private Sub btnFolderBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFolderBrowse.Click

        Dim _results As DialogResult
        Dim _folderBrowseDialog As New FolderBrowserDialog
        _folderBrowseDialog.ShowNewFolderButton = False
        _folderBrowseDialog.Description = "Select a folder to check recursively for old files."

        _results = _folderBrowseDialog.ShowDialog

        ' If the dialog is cancelled, the folder box keeps whatever it held before.
        If _results = Windows.Forms.DialogResult.OK Then

            txtInitialFolder.Text = _folderBrowseDialog.SelectedPath

        Else

            'Do Nothing

        End If

    End Sub

    Private Sub btnLogFileBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogFileBrowse.Click

        'Set options for the open file dialog
        Dim tOF As New OpenFileDialog
        tOF.Title = "Log File Location"
        tOF.FileName = "LogFile.txt"
        tOF.Filter = "txt (*.txt)|*.txt"
        ' Turning off the existence check lets the user name a log file that has not been created
        ' yet.
        tOF.CheckFileExists = False

        'Get the file name of the log file to report on, MUST BE .TXT FILE
        If tOF.ShowDialog = DialogResult.OK Then

            txtLogFile.Text = tOF.FileName
            txtLogFile.Focus()

        Else

        End If

    End Sub

    Private Sub btnClearAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearAll.Click

        ' clear all settings and textboxes
        sClearAllSettings()

    End Sub

    Private Sub btnGenerateCLI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerateCLI.Click

        'generate the cli string
        sGenerateCLIString()

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        'closing
        Me.Close()

    End Sub


    Private Sub sClearAllSettings()

        ' clear all
        txtInitialFolder.Text = ""
        txtMaxAge.Text = ""
        txtLogFile.Text = ""
        txtLogFilesToKeep.Text = ""
        txtMaxLogFileSize.Text = ""
        ComboBox1.SelectedIndex = 0
        cbxLogAll.Checked = False
        cbxRL1.Checked = False
        cbxCleanupRoot.Checked = False
        cbxDeleteAny.Checked = False
        cbxLogOnly.Checked = False

    End Sub

    Private Sub sGenerateCLIString()

        'start string
        CLIString = "SubDirectoryCleanup.exe "

        'calculate filesize
        If txtMaxLogFileSize.Text <> "" Then
            ' The size text can only be typed as digits, so it is read as a whole number in the
            ' chosen unit and converted to bytes before any switch is appended.
            sCalculateBytes(CLng(txtMaxLogFileSize.Text))
        Else
            FileSize = 0
        End If

        'append options 
        If txtInitialFolder.Text <> "" Then
            ' The path is quoted so a folder with spaces stays one argument. A trailing backslash,
            ' as in a drive root, is doubled so that it does not escape the closing quote.
            CLIString = CLIString & " /p """ & txtInitialFolder.Text & If(txtInitialFolder.Text.EndsWith("\"), "\", "") & """"
        End If

        ' Like the other value switches, the number is wrapped in quotes even though it holds only
        ' digits.
        If txtMaxAge.Text <> "" Then
            CLIString = CLIString & " /days """ & txtMaxAge.Text & """"
        End If

        If txtLogFile.Text <> "" Then
            CLIString = CLIString & " /log """ & txtLogFile.Text & """"
        End If

        If cbxLogAll.Checked = True Then
            CLIString = CLIString & " /logall"
        End If

        If txtLogFilesToKeep.Text <> "" Then
            CLIString = CLIString & " /ln """ & txtLogFilesToKeep.Text & """"
        End If

        ' Both checks are needed: a typed "0" gives FileSize 0, so no /logsize switch is written.
        If txtMaxLogFileSize.Text <> "" AndAlso FileSize <> 0 Then
            CLIString = CLIString & " /logsize " & FileSize
        End If

        If cbxRL1.Checked = True Then
            CLIString = CLIString & " /rl1"
        End If

        If cbxCleanupRoot.Checked = True Then
            CLIString = CLIString & " /cleanuprootfiles"
        End If

        If cbxDeleteAny.Checked = True Then
            CLIString = CLIString & " /all"
        End If

        If cbxLogOnly.Checked = True Then
            CLIString = CLIString & " /logonly"
        End If

        ' Shown modally, so this method returns only after that form is closed.
        frmCLIString.ShowDialog()


    End Sub

    Private Sub sCalculateBytes(ByVal size As Long)

        ' Compares the selected item with each unit name. For example, 3 with MB gives 3 × 1048576
        ' = 3145728 bytes, and 2 with KB gives 2048. If no branch matches, FileSize keeps its
        ' previous value.
        If ComboBox1.SelectedItem = "bytes" Then
            FileSize = size
        ElseIf ComboBox1.SelectedItem = "KB" Then
            FileSize = size * 1024
        ElseIf ComboBox1.SelectedItem = "MB" Then
            FileSize = size * 1048576
        End If

    End Sub

    Private Sub txtMaxAge_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMaxAge.KeyPress

        'only allow numbers and bksp
        Dim allowed As String = "1234567890"
        ' Letting backspace through keeps deleting possible. Setting Handled drops
        ' every other key.
        If Not allowed.Contains(e.KeyChar) AndAlso Not e.KeyChar = ControlChars.Back Then
            ' Marking the key as handled stops the character from reaching the text box.
            e.Handled = True
        End If

    End Sub

    Private Sub txtLogFilesToKeep_keypress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLogFilesToKeep.KeyPress

        'only allow numbers and bksp
        Dim allowed As String = "1234567890"
        ' Same digits-and-backspace rule as txtMaxAge.
        If Not allowed.Contains(e.KeyChar) AndAlso Not e.KeyChar = ControlChars.Back Then
            e.Handled = True
        End If

    End Sub

    Private Sub txtMaxLogFileSize_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMaxLogFileSize.KeyPress

        'only allow numbers and bksp
        Dim allowed As String = "1234567890"
        ' Same rule again; this also means the size text that sCalculateBytes converts contains
        ' only digits when typed.
        If Not allowed.Contains(e.KeyChar) AndAlso Not e.KeyChar = ControlChars.Back Then
            e.Handled = True
        End If

    End Sub

    Private Sub CloseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub GenerateCLIStringToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GenerateCLIStringToolStripMenuItem.Click
        sGenerateCLIString()
    End Sub

    Private Sub linkDonate_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkDonate.LinkClicked
        ' Opens the donation page through the shell, which normally uses the default browser.
        System.Diagnostics.Process.Start("https://sourceforge.net/donate/index.php?group_id=633279")
    End Sub
End Class
