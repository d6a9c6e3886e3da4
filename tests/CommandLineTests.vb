Imports System.Diagnostics

Public Class CommandLineTests

    <Fact>
    Public Sub CleansUpOldContentOfSubfoldersAndKeepsNewer()
        ' Each File call returns the same Program, so the tree is built in one chain; files are 5
        ' bytes unless a size is given.
        Dim p As Program = New Program().File("a/old1.txt", 10).File("a/old2.txt", 10).
            File("b/old.txt", 10).File("b/new.txt", 0).File("c/deep/old.txt", 10).File("d/keep/new.txt", 0)
        ' With /days 5 the 10-day-old files are past the limit and the 0-day-old ones are not.
        p.Run("/path", p.Watched, "/days", "5", "/log", p.Log)
        Assert.False(p.Has("a/old1.txt") OrElse p.Has("a/old2.txt"))
        ' Without /rl1 the emptied folder a stays.
        Assert.True(p.Has("a"))
        ' Without /all the old file in b stays, because a newer one lies beside it.
        Assert.True(p.Has("b/old.txt") AndAlso p.Has("b/new.txt"))
        Assert.False(p.Has("c/deep"))
        Assert.True(p.Has("d/keep/new.txt"))
    End Sub

    <Fact>
    Public Sub AllDeletesEveryOldFileWhateverLiesBeside()
        Dim p As Program = New Program().File("b/old.txt", 10).File("b/new.txt", 0).File("b/deep/old.txt", 10).File("b/deep/Thumbs.db", 0)
        p.Run("/path", p.Watched, "/days", "5", "/all", "/log", p.Log)
        Assert.False(p.Has("b/old.txt"))
        Assert.True(p.Has("b/new.txt"))
        ' A thumbs.db of any age goes, so the deep folder is emptied and removed.
        Assert.False(p.Has("b/deep"))
    End Sub

    <Fact>
    Public Sub LongFormsBeatShortOnesAndDeleteAllWins()
        Dim p As Program = New Program().File("b/old.txt", 10).File("b/new.txt", 0)
        ' /p names a missing folder and /d 100 would keep both files, so /path and /days must win;
        ' /all false is outweighed by /deleteall, since the old file goes despite its newer
        ' neighbour.
        p.Run("/p", Path.Combine(p.Watched, "missing"), "/path", p.Watched, "/d", "100", "/days", "5", "/all", "false", "/deleteall", "/log", p.Log)
        Assert.False(p.Has("b/old.txt"))
        Assert.True(p.Has("b/new.txt"))
    End Sub

    <Fact>
    Public Sub FlagValuesMustBeLowercaseTrueButLogAllTakesAnyCase()
        Dim p As Program = New Program().File("a/old.txt", 10)
        ' With TRUE, /rl1 is not applied and the emptied folder a stays, while /logall still logs
        ' each deletion.
        p.Run("/path", p.Watched, "/days", "5", "/rl1", "TRUE", "/log", p.Log, "/logall", "TRUE")
        Assert.True(p.Has("a"))
        Assert.Contains("- Deleted: ", p.LogText())
    End Sub

    <Fact>
    Public Sub Rl1RemovesLevelOneFoldersLeftEmpty()
        Dim p As Program = New Program().File("a/old.txt", 10).File("b/new.txt", 0)
        p.Run("/p", p.Watched, "/d", "5", "/rl1", "/log", p.Log)
        Assert.False(p.Has("a"))
        Assert.True(p.Has("b/new.txt"))
    End Sub

    <Fact>
    Public Sub CleanupRootFilesDeletesFilesDirectlyUnderTheWatchedFolder()
        Dim p As Program = New Program().File("root.txt", 0).File("a/new.txt", 0).File(".hidden/old.txt", 10).File("locked.txt", 0)
        ' A folder that also carries another attribute (here hidden) is still a folder, and a file
        ' that can't be deleted is logged, not counted.
        Dim Locked As String = Path.Combine(p.Watched, "locked.txt")
        ' The immutable flag makes deleting locked.txt fail; Finally clears it so the file can be
        ' removed afterwards even if Run throws.
        Chattr("+i", Locked)
        Try
            p.Run("/path", p.Watched, "/days", "5", "/cleanuprootfiles", "/log", p.Log)
        Finally
            Chattr("-i", Locked)
        End Try
        ' root.txt is new yet removed, so this option takes root files whatever their age.
        Assert.False(p.Has("root.txt"))
        Assert.True(p.Has("a/new.txt"))
        Assert.False(p.Has(".hidden/old.txt"))
        Assert.Contains(" - ERROR - ", p.LogText())
        ' root.txt and .hidden/old.txt at 5 bytes each give 2 files and 10 bytes; the locked file
        ' is not counted.
        Assert.Contains("0 folders and 2 files totalling 10 bytes have been cleaned up", p.LogText())
    End Sub

    <Fact>
    Public Sub LogOnlyDeletesNothingAndCountsWhatWouldGo()
        Dim p As Program = New Program().File("a/old.txt", 10)
        p.Run("/path", p.Watched, "/days", "5", "/logonly", "/log", p.Log)
        Assert.True(p.Has("a/old.txt"))
        ' The summary still counts the one 5-byte file, marked with WOULD.
        Assert.Contains("0 folders and 1 files totalling 5 bytes WOULD have been cleaned up", p.LogText())
    End Sub

    <Fact>
    Public Sub LogAllWritesHeaderEachDeletionAndSummary()
        Dim p As Program = New Program().File("a/deep/old.txt", 10, 2048)
        p.Run("/path", p.Watched, "/days", "5", "/l", p.Log, "/logall")
        Dim Text As String = p.LogText()
        Assert.Contains("==============", Text)
        ' Splitting on the marker gives one piece more than it occurs: two deletions, the file and
        ' the emptied deep folder.
        Assert.Equal(2, Text.Split({"- Deleted: "}, StringSplitOptions.None).Length - 1)
        ' 2048 bytes show as 2 KB; the one folder counted is a/deep.
        Assert.Contains("1 folders and 1 files totalling 2 KB have been cleaned up", Text)
    End Sub

    <Fact>
    Public Sub LogRotatesPastLogSizeAndKeepsLogNumBackups()
        Dim p As Program = New Program()
        For i As Integer = 1 To 2
            ' The first run leaves a log over 10 bytes, so the second rotates it to log.txt.1;
            ' /lognum 1 keeps no .2.
            p.Run("/path", p.Watched, "/days", "5", "/log", p.Log, "/logsize", "10", "/lognum", "1")
        Next
        Assert.DoesNotContain("======", p.LogText())
        Assert.True(IO.File.Exists(p.Log & ".1"))
        Assert.False(IO.File.Exists(p.Log & ".2"))
        ' The size frmSetSettings writes for 2048 MB.
        p.Run("/path", p.Watched, "/days", "5", "/log", p.Log, "/logsize", "2147483648")
        Assert.Contains("======", p.LogText())
    End Sub

    <Fact>
    Public Sub MissingDaysGoesToTheLogAndNothingIsDeleted()
        Dim p As Program = New Program().File("a/old.txt", 10)
        p.Run("/path", p.Watched, "/days", "soon", "/log", p.Log)
        Assert.Contains("Please specify max age of files to keep", p.LogText())
        Assert.DoesNotContain("Initial path has not been set", p.LogText())
        Assert.True(p.Has("a/old.txt"))
        ' With no /path, this run must log that the initial path is unset.
        p.Run("/days", "5", "/log", p.Log)
        Assert.Contains("Initial path has not been set", p.LogText())
    End Sub

    <Fact>
    Public Sub PathNotFoundGoesToTheLog()
        Dim p As Program = New Program()
        p.Run("/path", Path.Combine(p.Watched, "missing"), "/days", "5", "/log", p.Log)
        Assert.Contains("missing does not extist. Please check your initial path.", p.LogText())
    End Sub

    ''' <summary>
    ''' Without a log, or with one that can't be written, frmMsgBox tells the error; the program ends
    ''' once it is closed, and nothing is deleted.
    ''' </summary>
    <Theory>
    <InlineData("Error - Missing arguments.", "/path", "{0}")>
    <InlineData("Error - Initial Path not found.", "/path", "{0}/missing", "/days", "5")>
    <InlineData("Error - Path to Log File not found.", "/path", "{0}", "/days", "5", "/log", "{0}/missing/log.txt")>
    Public Sub ErrorBoxEndsTheProgramWhenClosed(ByVal Title As String, ByVal ParamArray Args As String())
        Dim p As Program = New Program().File("a/old.txt", 10)
        Using Run As Process = p.Start(Args.Select(Function(a) String.Format(a, p.Watched)).ToArray())
            ' The name is a regular expression, so dots are escaped and ^ and $ demand the whole
            ' title; --sync waits for the box, and the first output line is its id.
            Dim Window As String = Xdotool("search", "--sync", "--name", "^" & Title.Replace(".", "\.") & "$").Split(vbLf)(0)
            Assert.NotEqual("", Window)
            Assert.False(Run.HasExited)
            ' OK is the box's accept button; a key sent before the box takes focus is pressed again.
            For i As Integer = 1 To 5
                Xdotool("windowactivate", "--sync", Window, "key", "Return")
                ' Each try waits up to 3 seconds for the exit.
                If Run.WaitForExit(3000) Then Exit For
            Next
            Program.Ended(Run)
        End Using
        Assert.True(p.Has("a/old.txt"))
    End Sub

    ''' <summary>Sets or clears the immutable flag, which keeps even root from deleting the file.</summary>
    Private Sub Chattr(ByVal Flag As String, ByVal FileName As String)
        ' A nonzero exit code, for example without the rights to change the flag, fails the test.
        Using c As Process = Process.Start("chattr", Flag & " """ & FileName & """")
            c.WaitForExit()
            Assert.Equal(0, c.ExitCode)
        End Using
    End Sub

    Private Function Xdotool(ByVal ParamArray Args As String()) As String
        ' timeout stops xdotool after 30 seconds so an unmatched search can't hang the test;
        ' output is read to its end before waiting so a full pipe can't stall it.
        Using x As Process = Process.Start(New ProcessStartInfo("timeout", "30 xdotool " & String.Join(" ", Args.Select(Function(a) """" & a & """"))) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim Output As String = x.StandardOutput.ReadToEnd()
            x.WaitForExit()
            Return Output
        End Using
    End Function

End Class
