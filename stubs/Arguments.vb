' Stand-in for the outside command-line parser CommandLine.Utility.Arguments, which no package
' registry serves. It holds only what frmMain.sArgParse calls, written from that caller.
Namespace Global.CommandLine.Utility

    Public Class Arguments

        Private Parameters As New Dictionary(Of String, String)

        ''' <summary>
        ''' Args(0) is the program's own path. An option is "/" and a word of letters and digits; the
        ''' token after it is its value unless it is an option itself, and an option with no value
        ''' reads "true".
        ''' </summary>
        Public Sub New(ByVal Args As String())
            Dim OptionName As String = Nothing
            For i As Integer = 1 To Args.Length - 1
                If Args(i).Length > 1 AndAlso Args(i).StartsWith("/") AndAlso Args(i).Substring(1).All(AddressOf Char.IsLetterOrDigit) Then
                    OptionName = Args(i).Substring(1)
                    Parameters(OptionName) = "true"
                ElseIf OptionName IsNot Nothing Then
                    Parameters(OptionName) = Args(i)
                    OptionName = Nothing
                End If
            Next
        End Sub

        ''' <summary>
        ''' The value of "/Param", or Nothing where it was not given.
        ''' </summary>
        Public ReadOnly Property Item(ByVal Param As String) As String
            Get
                Dim Value As String = Nothing
                Parameters.TryGetValue(Param, Value)
                Return Value
            End Get
        End Property

    End Class

End Namespace
