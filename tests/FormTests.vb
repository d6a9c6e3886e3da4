''' <summary>
''' Drives the real forms on an STA thread through OnWindowThread, opening each dialog by clicking a
''' button or menu item of frmMain or frmSetSettings. A check for the dialog is registered with
''' WhenOpen before the click, because the tests rely on the click returning only after that dialog
''' has closed; that is why results gathered inside a check are asserted after the click.
''' InSettings, Fill, Read and the CheckBoxes list are the shared steps: open settings, set every
''' field, and read and close the command-line box.
''' </summary>
Public Class FormTests

    <Fact>
    Public Sub UsageScreenStaysOpenWithItsParametersAndCloses()
        OnWindowThread(Sub()
                           Dim Main As New frmMain()
                           Main.Show()
                           Application.DoEvents()
                           Assert.True(Main.Visible)
                           ' The usage labels must list the long and short forms and the defaults.
                           Assert.Contains("/logsize or /ls", Part(Main, "Label1").Text)
                           Assert.Contains("(default 131072)", Part(Main, "Label2").Text)
                           Part(Main, "btnClose").PerformClick()
                           ' Closing a form shown with Show disposes it, so a fresh frmMain is
                           ' built to try the menu's Exit.
                           Assert.True(Main.IsDisposed)
                           Main = New frmMain()
                           Main.Show()
                           Part(Main, "ExitToolStripMenuItem").PerformClick()
                           Assert.True(Main.IsDisposed)
                       End Sub)
    End Sub

    <Fact>
    Public Sub HelpAboutOpensTheAboutBox()
        OnWindowThread(Sub()
                           Dim Main As New frmMain()
                           Main.Show()
                           Dim Shown As String = Nothing
                           ' The timer runs this check once frmAbout is visible, and btnOK closes
                           ' it so the click below can return.
                           WhenOpen("frmAbout", Sub(About)
                                                    Shown = Part(About, "lblInfo").Text
                                                    Part(About, "btnOK").PerformClick()
                                                End Sub)
                           Part(Main, "AboutToolStripMenuItem").PerformClick()
                           ' lblInfo joins the name and the version with vbCrLf, as frmAbout
                           ' builds it.
                           Assert.StartsWith("SubDirectory Cleanup" & vbCrLf & "Version 1.0.0", Shown)
                           Main.Close()
                       End Sub)
    End Sub

    <Fact>
    Public Sub ClearAllSettingsResetsEveryFieldAndNumberFieldsTakeDigitsOnly()
        InSettings(Sub(Settings)
                       Fill(Settings, "KB")
                       Part(Settings, "btnClearAll").PerformClick()
                       For Each Field As String In {"txtInitialFolder", "txtMaxAge", "txtLogFile", "txtLogFilesToKeep", "txtMaxLogFileSize"}
                           Assert.Equal("", Part(Settings, Field).Text)
                       Next
                       For Each Box As String In CheckBoxes
                           Assert.False(Part(Settings, Box).Checked)
                       Next
                       ' Clearing puts the size unit back to bytes.
                       Assert.Equal("bytes", Part(Settings, "ComboBox1").SelectedItem)
                       Part(Settings, "txtMaxAge").Focus()
                       ' Typed 1, x, 2, Backspace, 3: x is refused and Backspace removes 2,
                       ' leaving 13.
                       SendKeys.SendWait("1x2{BACKSPACE}3")
                       Application.DoEvents()
                       Assert.Equal("13", Part(Settings, "txtMaxAge").Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub GenerateCliStringShowsTheCommandLineSelected()
        Dim Strings As New List(Of String)
        InSettings(Sub(Settings)
                       Fill(Settings, "KB")
                       ' WhenOpen's timer disposes itself after its first match, so a new check is
                       ' registered before each opening.
                       WhenOpen("frmCLIString", Sub(CLIString) Strings.Add(Read(CLIString)))
                       Part(Settings, "btnGenerateCLI").PerformClick()
                       Fill(Settings, "MB")
                       Part(Settings, "txtMaxLogFileSize").Text = "2048"
                       Part(Settings, "cbxLogAll").Checked = False
                       WhenOpen("frmCLIString", Sub(CLIString) Strings.Add(Read(CLIString)))
                       Part(Settings, "GenerateCLIStringToolStripMenuItem").PerformClick()
                       Part(Settings, "btnClearAll").PerformClick()
                       WhenOpen("frmCLIString", Sub(CLIString) Strings.Add(Read(CLIString)))
                       Part(Settings, "btnGenerateCLI").PerformClick()
                   End Sub)
        ' 2 KB gives /logsize 2048 (2 × 1024) and 2048 MB gives 2147483648 (2048 × 1024 × 1024);
        ' unchecking cbxLogAll drops /logall, and after Clear All only the program name and a
        ' space remain.
        Assert.Equal({"SubDirectoryCleanup.exe  /p ""/srv/watched"" /days ""30"" /log ""/srv/log.txt"" /logall /ln ""2"" /logsize 2048 /rl1 /cleanuprootfiles /all /logonly",
                      "SubDirectoryCleanup.exe  /p ""/srv/watched"" /days ""30"" /log ""/srv/log.txt"" /ln ""2"" /logsize 2147483648 /rl1 /cleanuprootfiles /all /logonly",
                      "SubDirectoryCleanup.exe "}, Strings)
    End Sub

    <Fact>
    Public Sub CopyStringPutsTheStringOnTheClipboardAndGotItCloses()
        InSettings(Sub(Settings)
                       Fill(Settings, "bytes")
                       WhenOpen("frmCLIString", Sub(CLIString)
                                                    Dim Box As TextBox = Part(CLIString, "txtCLIString")
                                                    Clipboard.Clear()
                                                    ' A real right-click, as a user opens the menu; should another menu open instead, Escape shuts it.
                                                    Dim Spot As Drawing.Point = Box.PointToScreen(New Drawing.Point(20, 20))
                                                    ' Box coordinates (20, 20) are turned into screen
                                                    ' ones, since xdotool moves the real pointer; click
                                                    ' 3 is the right button.
                                                    Using Click As Process = Process.Start("xdotool", "mousemove " & Spot.X & " " & Spot.Y & " click 3 sleep 5 key Escape")
                                                        Dim Limit As Date = Now.AddSeconds(10)
                                                        ' Messages are pumped so the menu can open, for at
                                                        ' most 10 seconds.
                                                        Do Until Box.ContextMenuStrip.Visible OrElse Now > Limit
                                                            Application.DoEvents()
                                                        Loop
                                                        ' Killing xdotool once the menu is up keeps its
                                                        ' later Escape from closing it.
                                                        If Not Click.HasExited Then Click.Kill()
                                                    End Using
                                                    Assert.True(Box.ContextMenuStrip.Visible, "Copy String did not open on a right-click")
                                                    Box.ContextMenuStrip.Items("CopyToolStripMenuItem").PerformClick()
                                                    ' Read is evaluated first, so the copied text must
                                                    ' still be on the clipboard after Got it closes the
                                                    ' box.
                                                    Assert.Equal(Read(CLIString), Clipboard.GetText())
                                                    Assert.False(CLIString.Visible)
                                                End Sub)
                       Part(Settings, "btnGenerateCLI").PerformClick()
                   End Sub)
    End Sub

    ''' <summary>
    ''' Fill checks all five, and Clear All must uncheck all five.
    ''' </summary>
    Private ReadOnly CheckBoxes As String() = {"cbxLogAll", "cbxRL1", "cbxCleanupRoot", "cbxDeleteAny", "cbxLogOnly"}

    ''' <summary>Opens frmSetSettings by frmMain's Configure Settings button and runs Body on it.</summary>
    Private Sub InSettings(ByVal Body As Action(Of Form))
        OnWindowThread(Sub()
                           Dim Main As New frmMain()
                           Main.Show()
                           ' Body runs once the settings form is visible, and the form is then
                           ' closed so the Configure Settings click can return.
                           WhenOpen("frmSetSettings", Sub(Settings)
                                                          Body(Settings)
                                                          Settings.Close()
                                                      End Sub)
                           Part(Main, "btnConfSettings").PerformClick()
                           Main.Close()
                       End Sub)
    End Sub

    ''' <summary>The string frmCLIString shows, all of it selected; "Got it... Thanks!" then closes it.</summary>
    Private Function Read(ByVal CLIString As Form) As String
        Dim Box As TextBox = Part(CLIString, "txtCLIString")
        ' The box must open with its whole text selected, ready to copy.
        Assert.Equal(Box.Text, Box.SelectedText)
        Part(CLIString, "btnClose").PerformClick()
        Return Box.Text
    End Function

    Private Sub Fill(ByVal Settings As Form, ByVal Unit As String)
        Part(Settings, "txtInitialFolder").Text = "/srv/watched"
        Part(Settings, "txtMaxAge").Text = "30"
        Part(Settings, "txtLogFile").Text = "/srv/log.txt"
        Part(Settings, "txtLogFilesToKeep").Text = "2"
        Part(Settings, "txtMaxLogFileSize").Text = "2"
        ' ComboBox1 holds the size unit, and the size of 2 that Fill enters is read in that unit.
        Part(Settings, "ComboBox1").SelectedItem = Unit
        For Each Box As String In CheckBoxes
            Part(Settings, Box).Checked = True
        Next
    End Sub

End Class
