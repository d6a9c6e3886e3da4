Imports System.Runtime.ExceptionServices

' The forms and the program's boxes share one display, so the tests take turns.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Runs the real forms on a thread of their own, as the program's window thread runs them, and
' reaches their parts by name.
Friend Module FormDriver

    Private Failure As Exception

    Public Sub OnWindowThread(ByVal Body As Action)
        Failure = Nothing
        Dim WindowThread As New Thread(Sub()
                                           Try
                                               Body()
                                           Catch ex As Exception
                                               Failure = ex
                                           End Try
                                       End Sub)
        WindowThread.SetApartmentState(ApartmentState.STA)
        WindowThread.IsBackground = True
        WindowThread.Start()
        Assert.True(WindowThread.Join(60000), "the window thread did not end")
        If Failure IsNot Nothing Then ExceptionDispatchInfo.Capture(Failure).Throw()
    End Sub

    ''' <summary>Once the form FormName is open, Check runs on it; a failed check closes it.</summary>
    Public Sub WhenOpen(ByVal FormName As String, ByVal Check As Action(Of Form))
        Dim Waiting As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler Waiting.Tick, Sub()
                                     Dim Open As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Name = FormName AndAlso f.Visible)
                                     If Open Is Nothing Then Return
                                     Waiting.Dispose()
                                     Try
                                         Check(Open)
                                     Catch ex As Exception
                                         Failure = ex
                                         Open.Close()
                                     End Try
                                 End Sub
        Waiting.Start()
    End Sub

    ''' <summary>A control, or an item of the form's menu, by its name.</summary>
    Public Function Part(ByVal Owner As Form, ByVal Name As String) As Object
        Dim Found As Control() = Owner.Controls.Find(Name, True)
        If Found.Length > 0 Then Return Found(0)
        Return MenuItem(Owner.Controls.OfType(Of MenuStrip).First().Items, Name)
    End Function

    Private Function MenuItem(ByVal Items As ToolStripItemCollection, ByVal Name As String) As ToolStripItem
        For Each Item As ToolStripMenuItem In Items.OfType(Of ToolStripMenuItem)
            Dim Found As ToolStripItem = If(Item.Name = Name, Item, MenuItem(Item.DropDownItems, Name))
            If Found IsNot Nothing Then Return Found
        Next
        Return Nothing
    End Function

End Module
