Imports System.Diagnostics

' Runs the built SubDirectoryCleanUp.exe under Mono, as its users start it, on a folder the test makes.
Friend Class Program

    Public ReadOnly Root As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Public ReadOnly Watched As String = Path.Combine(Root, "watched")
    Public ReadOnly Log As String = Path.Combine(Root, "log.txt")

    Public Sub New()
        Directory.CreateDirectory(Watched)
    End Sub

    ''' <summary>A file of Size bytes below the watched folder, last written DaysOld days ago.</summary>
    Public Function File(ByVal Name As String, ByVal DaysOld As Integer, Optional ByVal Size As Integer = 5) As Program
        Dim FullName As String = Path.Combine(Watched, Name)
        Directory.CreateDirectory(Path.GetDirectoryName(FullName))
        IO.File.WriteAllBytes(FullName, New Byte(Size - 1) {})
        IO.File.SetLastWriteTime(FullName, Now.AddDays(-DaysOld))
        Return Me
    End Function

    Public Function Has(ByVal Name As String) As Boolean
        Dim FullName As String = Path.Combine(Watched, Name)
        Return IO.File.Exists(FullName) OrElse Directory.Exists(FullName)
    End Function

    Public Function LogText() As String
        Return IO.File.ReadAllText(Log)
    End Function

    Public Function Start(ByVal ParamArray Args As String()) As Process
        Dim Exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SubDirectoryCleanUp.exe")
        Return Process.Start(New ProcessStartInfo("mono", """" & Exe & """ " & String.Join(" ", Args.Select(Function(a) """" & a & """"))) With {.UseShellExecute = False})
    End Function

    ''' <summary>Runs the program to its end, which it reaches by itself when it shows no box.</summary>
    Public Sub Run(ByVal ParamArray Args As String())
        Using p As Process = Start(Args)
            Ended(p)
        End Using
    End Sub

    Public Shared Sub Ended(ByVal Run As Process)
        If Not Run.WaitForExit(60000) Then Run.Kill()
        Assert.True(Run.HasExited AndAlso Run.ExitCode = 0, "the program did not end")
    End Sub

End Class
