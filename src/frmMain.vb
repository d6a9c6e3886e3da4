' Cleans up old files beneath one folder given on the command line, then ends the program; run
' without a path or log switch, the form simply stays open. At load, sArgParse stores raw switch
' text, sSetCLIArgs turns it into typed settings and starts the log, and then the handler walks
' each first-level subfolder. Deeper folders are judged by sRecursiveSearch and emptied by
' sRecursiveDelete, while loose files are deleted by age, with sSingleDirSearch judging first. All
' of these share the Delete flag and the running totals, which sBytesReadable scales for the
' summary that sWriteToLog writes to a log it rotates by size.
#Region " Imports "

Imports System
Imports System.Diagnostics
Imports System.Drawing.Drawing2D
Imports System.IO

#End Region

Public Class frmMain

#Region " Variables "

    ''' <summary>
    ''' Verdict shared with sRecursiveSearch and sSingleDirSearch: True means every file checked so
    ''' far is older than the cutoff. It keeps its value between loop iterations unless a caller
    ''' resets it.
    ''' </summary>
    Private Delete As Boolean
    ''' <summary>
    ''' Raw switch text from sArgParse. A switch that is absent stays Nothing, and VB string
    ''' comparison treats Nothing as "", so the &lt;&gt; "" tests in sSetCLIArgs handle absent and
    ''' empty switches alike.
    ''' </summary>
    Private CLI_InitialPath As String
    Private CLI_LogFile As String
    Private CLI_LogAll As String
    Private CLI_LogFilesToKeep As String
    Private CLI_LogFileSize As String
    Private CLI_DaysToKeep As String
    Private CLI_CleanupSubFolders As String
    Private CLI_DeleteAnyOldFiles As String
    Private CLI_LogOnly As String
    Private CLI_CleanUpRootFiles As String

    ''' <summary>
    ''' Counts how many of the path and log switches were given. Cleanup runs only when this is
    ''' above zero.
    ''' </summary>
    Private ArgsCalled As Integer = 0
    Private InitialPath As String
    Private LogErrors As Boolean
    Private LogAll As Boolean
    Private LogFilesToKeep As Integer
    Private LogFileSize As Long
    Private DaysToKeep As Integer
    Private CleanupSubFolders As Boolean
    Private DeleteAnyOldFiles As Boolean
    Private LogOnly As Boolean
    Private CleanupRootFiles As Boolean
    ''' <summary>
    ''' Holds the running byte total until sBytesReadable rewrites it as a scaled number in the unit
    ''' held by BytesLabel, so nothing may be added to it after that call.
    ''' </summary>
    Private BytesCleanedUp As Double
    Private BytesLabel As String
    Private FilesCleanedUp As Integer
    Private FoldersCleanedUp As Integer

#End Region

#Region " Load "

    ''' <summary>
    ''' Does the whole run at load time and finishes with End, so in command-line mode the form
    ''' never stays up.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Gets CLI Arguments
        sArgParse(System.Environment.GetCommandLineArgs())

        BytesCleanedUp = 0
        FilesCleanedUp = 0
        FoldersCleanedUp = 0
        LogErrors = False
        LogAll = False
        LogOnly = False

        ' Defaults that sSetCLIArgs overwrites only when a numeric value is given. 131072 bytes is
        ' 128 KB.
        LogFilesToKeep = 3
        LogFileSize = 131072
        ' -1 marks that no age was given, so passing /d -1 counts as missing too.
        DaysToKeep = -1

        ' This must follow the defaults above, because it only replaces them and it writes the log
        ' header using LogFileSize and LogFilesToKeep.
        sSetCLIArgs()

        If ArgsCalled > 0 Then
            ' Both a path and an age are needed, otherwise the usage messages below are shown.
            If InitialPath <> "" AndAlso DaysToKeep <> -1 Then
                If Directory.Exists(InitialPath) Then

                    Dim di As New DirectoryInfo(InitialPath)
                    Dim SysItem As FileSystemInfo
                    ' Only entries directly under the watched folder are visited here, and the
                    ' watched folder itself is never removed.
                    For Each SysItem In di.GetFileSystemInfos()

                        ' A flag test, so a folder that also carries another attribute, such as
                        ' archive or read-only, is still handled as a folder.
                        If (SysItem.Attributes And FileAttributes.Directory) = FileAttributes.Directory Then
                            ' A first-level folder: each entry inside it is handled by type.
                            Dim SubDi As DirectoryInfo = New DirectoryInfo(SysItem.FullName)
                            Dim SubSysItem As FileSystemInfo
                            For Each SubSysItem In SubDi.GetFileSystemInfos()

                                ' A second-level folder: its whole tree is checked and, when
                                ' allowed, passed to sRecursiveDelete.
                                If (SubSysItem.Attributes And FileAttributes.Directory) = FileAttributes.Directory Then
                                    If DeleteAnyOldFiles = False Then
                                        ' The search leaves Delete as it is for a folder with no
                                        ' files, so it starts True here and no earlier folder's
                                        ' result is left over.
                                        Delete = True
                                        Me.sRecursiveSearch(SubSysItem.FullName)
                                    End If
                                    ' sRecursiveDelete still tests each file's age on its own, so
                                    ' a True verdict alone deletes no recent file. The folder goes
                                    ' only if it ends up empty.
                                    If Delete = True Or DeleteAnyOldFiles = True Then
                                        Me.sRecursiveDelete(SubSysItem.FullName)
                                    End If
                                Else

                                    ' For a loose file, sSingleDirSearch judges every direct entry
                                    ' of the first-level folder again for each file. One entry not
                                    ' older than the cutoff sets Delete to False, and then no file
                                    ' in that folder is deleted.
                                    If DeleteAnyOldFiles = False Then
                                        Me.sSingleDirSearch(SysItem.FullName)
                                    End If
                                    If Delete = True Or DeleteAnyOldFiles = True Then
                                        Try
                                            ' Example: with DaysToKeep 30 the cutoff is now minus
                                            ' 30 days, so a file last written 31 days ago is
                                            ' deleted and one written 29 days ago is kept.
                                            If File.GetLastWriteTime(SubSysItem.FullName) < Now.AddDays(-DaysToKeep) Then
                                                Dim fi As New FileInfo(SubSysItem.FullName)
                                                ' Sizes and counts are added even in log-only mode,
                                                ' so the summary reports what would have been freed.
                                                ' A file that fails to delete is not counted.
                                                Dim FileLength As Long = fi.Length
                                                If LogOnly = False Then
                                                    SubSysItem.Delete()
                                                End If
                                                BytesCleanedUp = BytesCleanedUp + FileLength
                                                FilesCleanedUp += 1
                                                If LogAll = True Then
                                                    ' Logs the path relative to the watched folder as
                                                    ' "\first-level\file".
                                                    Me.sWriteToLog(Now.ToString() & " - Deleted: \" & SysItem.ToString() & "\" & SubSysItem.ToString(), CLI_LogFile, LogFileSize, LogFilesToKeep)
                                                End If
                                            End If
                                        Catch ex As Exception
                                            ' The error is spotted by matching the message text,
                                            ' so this branch relies on the system's English
                                            ' message.
                                            If ex.Message.Contains("The directory is not empty.") = True Then
                                                If LogErrors = True Then
                                                    Me.sWriteToLog(Now.ToString() & " - ERROR - \" & SysItem.ToString() & " is not empty.", CLI_LogFile, LogFileSize, LogFilesToKeep)
                                                End If
                                            ElseIf LogErrors = True Then
                                                Me.sWriteToLog(Now.ToString() & " - ERROR - " & ex.Message, CLI_LogFile, LogFileSize, LogFilesToKeep)
                                            End If
                                        End Try


                                    End If

                                End If

                            Next SubSysItem
                        ElseIf CleanupRootFiles = True Then
                            ' @@@@ Root files clean up
                            Dim fi As New FileInfo(SysItem.FullName)
                            ' No age test applies to root files. With /cleanuprootfiles, every
                            ' file directly under the watched folder is counted and, unless
                            ' log-only, deleted. One that fails to delete is logged, not counted.
                            Try
                                ' The size is read before the delete so it can still be added to
                                ' the totals afterwards.
                                Dim FileLength As Long = fi.Length


                                If LogOnly = False Then
                                    SysItem.Delete()
                                End If
                                BytesCleanedUp = BytesCleanedUp + FileLength
                                FilesCleanedUp += 1
                            Catch ex As Exception
                                If LogErrors = True Then
                                    Me.sWriteToLog(Now.ToString() & " - ERROR - " & ex.Message, CLI_LogFile, LogFileSize, LogFilesToKeep)
                                End If
                            End Try
                        End If
                    Next
                    ' @@@@ Remove empty top level directories
                    If CleanupSubFolders = True Then
                        ' A second pass, run after the file cleanup so that folders emptied above
                        ' can go. DirectoryInfo.Delete() without recursion throws on a folder that
                        ' still holds anything, and that error is ignored. In log-only mode
                        ' nothing is deleted, so every first-level folder is counted.
                        For Each SysItem In di.GetFileSystemInfos()
                            If (SysItem.Attributes And FileAttributes.Directory) = FileAttributes.Directory Then
                                If (SysItem.Attributes And FileAttributes.Directory) = FileAttributes.Directory Then
                                    Try
                                        Dim di2 As New DirectoryInfo(SysItem.FullName)
                                        If LogOnly = False Then
                                            di2.Delete()
                                        End If
                                        FoldersCleanedUp += 1
                                        If LogAll = True Then
                                            ' Strips InitialPath so the log shows the folder
                                            ' relative to the watched folder.
                                            Me.sWriteToLog(Now.ToString() & " - Deleted: " & di2.ToString().Replace(InitialPath, ""), CLI_LogFile, LogFileSize, LogFilesToKeep)
                                        End If
                                    Catch ex As Exception
                                        'OK, do nothing and this error should not affect the script.
                                    End Try
                                End If
                            End If
                        Next
                    End If



                    ' @@@@ Write Results
                    Dim logOnlyText As String = ""
                    ' In log-only mode the summary reads "would have been cleaned up".
                    If LogOnly = True Then
                        logOnlyText = " WOULD"
                    End If
                    ' Example: 1,572,864 bytes falls in the MB band and becomes 1.5 with the label
                    ' "MB".
                    sBytesReadable(BytesCleanedUp)

                    Me.sWriteToLog(Now.ToString & " - " & FoldersCleanedUp & " folders and " & FilesCleanedUp & " files totalling " & BytesCleanedUp & " " & _
                                            BytesLabel & logOnlyText & " have been cleaned up", CLI_LogFile, LogFileSize, LogFilesToKeep)

                Else
                    ' With a log file the error goes only to the log and the run reaches the End
                    ' below. Without one, a dialog is shown and the program ends.
                    If CLI_LogFile <> "" Then
                        Me.sWriteToLog(InitialPath & " does not extist. Please check your initial path.", CLI_LogFile, LogFileSize, LogFilesToKeep)
                    Else
                        With frmMsgBox
                            .TextToShow = InitialPath & " does not extist. Please check your initial path." & vbCrLf & vbCrLf & _
                                        "The program will end when this window is closed."
                            .TitleToShow = "Error - Initial Path not found."
                            .ShowDialog()
                        End With

                        End
                    End If
                End If
            Else
                ' Reports each missing required switch. In log mode both messages can be written
                ' on one run.
                If CLI_LogFile <> "" Then
                    If InitialPath = "" Then
                        Me.sWriteToLog("Initial path has not been set. Use the '/p ""C:\initial\path""' or '/path ""C:\initial\path""' to set the path.", CLI_LogFile, LogFileSize, LogFilesToKeep)
                    End If

                    If DaysToKeep = -1 Then
                        Me.sWriteToLog("Please specify max age of files to keep by using '/d x' or '/days x' (where x is is the oldest modified date allowed) as an CLI argument..", CLI_LogFile, LogFileSize, LogFilesToKeep)
                    End If
                Else
                    ' setup parameter message box
                    Dim strMsgBoxText As String = ""
                    ' Builds one message that lists every missing switch, separated by blank
                    ' lines.
                    If InitialPath = "" Then
                        strMsgBoxText += "Initial path has not been set. Use the '/p ""C:\initial\path""' or '/path ""C:\initial\path""' to set the path." & vbCrLf & vbCrLf
                    End If

                    If DaysToKeep = -1 Then
                        strMsgBoxText += "Please specify max age of files to keep by using '/d x' or '/days x' (where x is is the oldest modified date allowed) as an CLI argument.." & vbCrLf & vbCrLf
                    End If
                    With frmMsgBox
                        .TextToShow = strMsgBoxText & "The program will end when this window is closed."
                        .TitleToShow = "Error - Missing arguments."
                        .ShowDialog()
                    End With

                    End
                End If
            End If

            End
        End If
    End Sub

#End Region

#Region " Sub Routines "

    ''' <summary>
    ''' Each short and long alias writes to the same field, so when both are given the one checked
    ''' later wins, which is the long form. Among all, any, deleteany and deleteall, the last one
    ''' present wins. A switch counts as given only when Item returns something other than Nothing.
    ''' </summary>
    Public Sub sArgParse(ByVal Args As String())
        Dim parsedArgs As New CommandLine.Utility.Arguments(Args)

        If Not parsedArgs.Item("p") Is Nothing Then
            CLI_InitialPath = parsedArgs.Item("p")

        End If
        If Not parsedArgs.Item("path") Is Nothing Then
            CLI_InitialPath = parsedArgs.Item("path")

        End If

        If Not parsedArgs.Item("d") Is Nothing Then
            CLI_DaysToKeep = parsedArgs.Item("d")

        End If
        If Not parsedArgs.Item("days") Is Nothing Then
            CLI_DaysToKeep = parsedArgs.Item("days")

        End If

        If Not parsedArgs.Item("l") Is Nothing Then
            CLI_LogFile = parsedArgs.Item("l")

        End If
        If Not parsedArgs.Item("log") Is Nothing Then
            CLI_LogFile = parsedArgs.Item("log")

        End If

        If Not parsedArgs.Item("logall") Is Nothing Then
            CLI_LogAll = parsedArgs.Item("logall")

        End If

        If Not parsedArgs.Item("ln") Is Nothing Then
            CLI_LogFilesToKeep = parsedArgs.Item("ln")

        End If
        If Not parsedArgs.Item("lognum") Is Nothing Then
            CLI_LogFilesToKeep = parsedArgs.Item("lognum")

        End If

        If Not parsedArgs.Item("ls") Is Nothing Then
            CLI_LogFileSize = parsedArgs.Item("ls")

        End If
        If Not parsedArgs.Item("logsize") Is Nothing Then
            CLI_LogFileSize = parsedArgs.Item("logsize")

        End If

        If Not parsedArgs.Item("rl1") Is Nothing Then
            CLI_CleanupSubFolders = parsedArgs.Item("rl1")
        End If
        If Not parsedArgs.Item("removesubl1") Is Nothing Then
            CLI_CleanupSubFolders = parsedArgs.Item("removesubl1")
        End If

        If Not parsedArgs.Item("logonly") Is Nothing Then
            CLI_LogOnly = parsedArgs.Item("logonly")
        End If

        If Not parsedArgs.Item("cleanuprootfiles") Is Nothing Then
            CLI_CleanUpRootFiles = parsedArgs.Item("cleanuprootfiles")
        End If

        If Not parsedArgs.Item("all") Is Nothing Then
            CLI_DeleteAnyOldFiles = parsedArgs.Item("all")
        End If
        If Not parsedArgs.Item("any") Is Nothing Then
            CLI_DeleteAnyOldFiles = parsedArgs.Item("any")
        End If
        If Not parsedArgs.Item("deleteany") Is Nothing Then
            CLI_DeleteAnyOldFiles = parsedArgs.Item("deleteany")
        End If
        If Not parsedArgs.Item("deleteall") Is Nothing Then
            CLI_DeleteAnyOldFiles = parsedArgs.Item("deleteall")
        End If

    End Sub

    ''' <summary>
    ''' Turns the raw strings into settings. The four Boolean switches accept only the exact
    ''' lower-case "true" or "false", which VB converts to Boolean, so "True", "yes" or "1" all give
    ''' False. LogAll is instead compared after ToLower and takes effect only when a log file is
    ''' set.
    ''' </summary>
    Private Sub sSetCLIArgs()
        If CLI_CleanupSubFolders <> "" Then
            If CLI_CleanupSubFolders = "true" Or CLI_CleanupSubFolders = "false" Then
                CleanupSubFolders = CLI_CleanupSubFolders
            Else
                CleanupSubFolders = False
            End If
        Else
            CleanupSubFolders = False
        End If

        If CLI_LogOnly <> "" Then
            If CLI_LogOnly = "true" Or CLI_LogOnly = "false" Then
                LogOnly = CLI_LogOnly
            Else
                LogOnly = False
            End If
        Else
            LogOnly = False
        End If


        If CLI_CleanUpRootFiles <> "" Then
            If CLI_CleanUpRootFiles = "true" Or CLI_CleanUpRootFiles = "false" Then
                CleanupRootFiles = CLI_CleanUpRootFiles
            Else
                CleanupRootFiles = False
            End If
        Else
            CleanupRootFiles = False
        End If

        If CLI_DeleteAnyOldFiles <> "" Then
            If CLI_DeleteAnyOldFiles = "true" Or CLI_DeleteAnyOldFiles = "false" Then
                DeleteAnyOldFiles = CLI_DeleteAnyOldFiles
            Else
                DeleteAnyOldFiles = False
            End If
        Else
            DeleteAnyOldFiles = False
        End If

        If CLI_DaysToKeep <> "" Then
            ' A value that is not numeric leaves the default in place. A numeric one is converted
            ' to the field's integer type by VB's implicit conversion.
            If IsNumeric(CLI_DaysToKeep) Then
                DaysToKeep = CLI_DaysToKeep
            End If
        End If

        If CLI_LogFilesToKeep <> "" Then
            If IsNumeric(CLI_LogFilesToKeep) Then
                LogFilesToKeep = CLI_LogFilesToKeep
            End If
        End If

        If CLI_LogFileSize <> "" Then
            If IsNumeric(CLI_LogFileSize) Then
                LogFileSize = CLI_LogFileSize
            End If
        End If

        ' Only the path and log switches raise ArgsCalled, so giving /d alone still leaves the
        ' form open.
        If CLI_InitialPath <> "" Then
            ArgsCalled += 1
            InitialPath = CLI_InitialPath
        End If

        ' Error logging is turned on only by naming a log file, so without /l or /log no error is
        ' ever recorded.
        If CLI_LogFile <> "" Then
            ArgsCalled += 1
            LogErrors = True
            ' The header is written before any check or cleanup. A log path that cannot be written
            ' ends the program here, through the handler in sWriteToLog.
            Me.sWriteToLog(vbCrLf & "==============  " & Now.ToString() & "  ==============" & vbCrLf, CLI_LogFile, LogFileSize, LogFilesToKeep)
            If CLI_LogAll <> "" Then
                If CLI_LogAll.ToLower() = "true" Then
                    LogAll = True
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Depth-first check of a tree. Delete turns False at the first file not older than the cutoff,
    ''' and a False result from a subfolder stops the parent's loop too. A folder holding no files
    ''' leaves Delete unchanged, which is why the caller sets it True first. Example: with
    ''' DaysToKeep 7, a tree of files 10, 20 and 3 days old ends False at the 3-day file.
    ''' </summary>
    Private Sub sRecursiveSearch(ByVal path As String)
        'Recurse on subdirectories

        Dim di As New DirectoryInfo(path)
        Dim SysItem As FileSystemInfo

        For Each SysItem In di.GetFileSystemInfos
            If (SysItem.Attributes And FileAttributes.Directory) = FileAttributes.Directory Then
                Me.sRecursiveSearch(SysItem.FullName)
                If Delete = False Then
                    Exit Sub
                End If
            Else
                'Check to see if each target object is within the
                'age specified, if not exit sub, so the directory
                'can not be removed.

                If File.GetLastWriteTime(SysItem.FullName) < Now.AddDays(-DaysToKeep) Then
                    Delete = True
                Else
                    Delete = False
                    Exit Sub
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Like sRecursiveSearch but one level only: every direct entry is judged by its own last write
    ''' time, with no recursion, and the scan stops at the first recent entry.
    ''' </summary>
    Private Sub sSingleDirSearch(ByVal path As String)
        Dim di As New DirectoryInfo(path)
        Dim SysItem As FileSystemInfo

        For Each SysItem In di.GetFileSystemInfos
            If File.GetLastWriteTime(SysItem.FullName) < Now.AddDays(-DaysToKeep) Then
                Delete = True
            Else
                Delete = False
                Exit Sub
            End If
        Next

    End Sub

    ''' <summary>
    ''' Post-order: subfolders are handled first, so each folder has been emptied as far as possible
    ''' before its own delete is tried. Every file error is caught per file, so one locked file does
    ''' not stop the others.
    ''' </summary>
    Private Sub sRecursiveDelete(ByVal path As String)
        Dim di As New DirectoryInfo(path)

        'Recurse through all subdirectories and
        'delete everything.

        For Each subdir As DirectoryInfo In di.GetDirectories()
            Me.sRecursiveDelete(subdir.FullName)
        Next

        'Delete each file in turn. 
        For Each CurrentFile As FileInfo In di.GetFiles()
            Try

                'check to see if file is older than age specified
                If File.GetLastWriteTime(CurrentFile.FullName) < Now.AddDays(-DaysToKeep) Or CurrentFile.Name.ToLower = "thumbs.db" Then
                    ' The size is taken before the delete so the totals can include it.
                    Dim FileLength As Long = CurrentFile.Length
                    If LogOnly = False Then
                        CurrentFile.Delete()
                    End If
                    BytesCleanedUp = BytesCleanedUp + FileLength
                    FilesCleanedUp += 1
                    If LogAll = True Then
                        Me.sWriteToLog(Now.ToString() & " - Deleted: " & path.Replace(InitialPath, "") & "\" & CurrentFile.ToString(), CLI_LogFile, LogFileSize, LogFilesToKeep)
                    End If
                End If

            Catch ex As Exception
                If LogErrors = True Then
                    Me.sWriteToLog(Now.ToString() & " - ERROR - " & ex.Message, CLI_LogFile, LogFileSize, LogFilesToKeep)
                End If

            End Try
        Next

        ' The folder counts as cleaned only when no exception is raised. In log-only mode nothing
        ' is deleted, so every visited folder is counted.
        Try
            'Delete it's self
            If LogOnly = False Then
                di.Delete()
            End If
            FoldersCleanedUp += 1
            If LogAll = True Then
                Me.sWriteToLog(Now.ToString() & " - Deleted: " & di.ToString().Replace(InitialPath, ""), CLI_LogFile, LogFileSize, LogFilesToKeep)
            End If

        Catch ex As Exception
            ' A folder still holding recent files fails with "not empty", and that case is not
            ' logged, so kept folders stay quiet in the log.
            If ex.Message.Contains("The directory is not empty") = False Then
                If LogErrors = True Then
                    Me.sWriteToLog(Now.ToString() & " - ERROR - " & ex.Message, CLI_LogFile, LogFileSize, LogFilesToKeep)
                End If
            End If

        End Try

    End Sub

    ''' <summary>
    ''' The bands step by powers of 1024 and round to four decimals. The result replaces
    ''' BytesCleanedUp and the unit goes to BytesLabel, so this is called once, just before the
    ''' summary.
    ''' </summary>
    Private Sub sBytesReadable(ByVal Bytes As Double)
        If Bytes < 1024 Then
            BytesCleanedUp = Bytes
            BytesLabel = "bytes"
        ElseIf Bytes < 1048576 Then
            BytesCleanedUp = Math.Round(Bytes / 1024, 4)
            BytesLabel = "KB"
        ElseIf Bytes < 1073741824 Then
            BytesCleanedUp = Math.Round(Bytes / 1048576, 4)
            BytesLabel = "MB"
        ElseIf Bytes < 1099511627776 Then
            BytesCleanedUp = Math.Round(Bytes / 1073741824, 4)
            BytesLabel = "GB"
        Else
            BytesCleanedUp = Math.Round(Bytes / 1099511627776, 4)
            BytesLabel = "TB"
        End If
    End Sub

    ''' <summary>
    ''' Rotates the log before appending once it has grown past max_size. Example with num_backups
    ''' 3: .3 is deleted, .2 becomes .3, .1 becomes .2, the main log becomes .1, and the new text
    ''' starts a fresh file. The size is checked before writing, so a log can pass max_size by one
    ''' entry. Any failure shows a dialog and ends the program.
    ''' </summary>
    Private Sub sWriteToLog(ByVal new_text As String, ByVal file_name As String, ByVal max_size As Long, ByVal num_backups As Integer)
        Dim i As Integer

        Try
            ' See if we need to make some backups.
            Dim fi As FileInfo = New FileInfo(file_name)

            ' The test is strict, so a log exactly max_size bytes long is not rotated yet.
            If fi.Exists AndAlso fi.Length > max_size Then
                ' Remove the last backup if there is one.
                If File.Exists(file_name & _
                    "." & num_backups.ToString()) Then
                    File.Delete(file_name & "." & _
                        num_backups.ToString())
                End If

                '' Shift the backups.
                For i = num_backups - 1 To 1 Step -1
                    If File.Exists(file_name & "." & _
                           i.ToString()) Then
                        File.Move(file_name & "." & _
                                  i.ToString(), file_name & _
                                  "." & (i + 1).ToString())
                    End If
                Next i

                '' Move the main log, or with no backups to keep, remove it.
                If num_backups > 0 Then
                    File.Move(file_name, file_name & ".1")
                Else
                    File.Delete(file_name)
                End If
            End If

            '' Write the new log entries.
            File.AppendAllText(file_name, new_text & vbCrLf)
        Catch exc As Exception
            frmMsgBox.TextToShow = exc.Message & vbCrLf & vbCrLf & _
                                    "The program will end when this window is closed."
            frmMsgBox.TitleToShow = "Error - Path to Log File not found."
            frmMsgBox.ShowDialog()

            End
        End Try
    End Sub

#End Region

#Region " Controls "

    ''' <summary>
    ''' Opens the settings form modally. This form waits until it is closed.
    ''' </summary>
    Private Sub btnConfSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfSettings.Click
        frmSetSettings.ShowDialog()
    End Sub

    Private Sub lnkSellera_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSellera.LinkClicked
        ' Process.Start hands the address to the shell, which opens it with the default handler.
        Process.Start("http://www.sellera.com")
    End Sub

    Private Sub linkDonate_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkDonate.LinkClicked
        Process.Start("https://sourceforge.net/donate/index.php?group_id=633279")
    End Sub

    Private Sub OnlineToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OnlineToolStripMenuItem.Click
        Process.Start("http://subdirectorycleanup.sellera.com")
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Closing the main form ends the application when the form is run with no cleanup
        ' switches.
        Me.Close()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        frmAbout.ShowDialog()
    End Sub

#End Region

End Class
