Public Class UpdateCheckTests

    ''' <summary>The program's own last-chance handlers, as Sub Main registers them.</summary>
    Shared Sub New()
        ExceptionHandlers.Register()
    End Sub
    ' The version file's address is made of hidden strings (empty here) around "/emailer/version.txt",
    ' which Mono reads as a local file that does not exist: the check reports the server unreachable.
    <Fact>
    Public Sub MenuItemAndToolBarButtonRunTheCheckAndReportTheServerUnreachable()
        Using main As New MainForm
            main.Show()
            Dim unreachable As String = ResourceStrings.Strings(257) & ": " & ResourceStrings.Strings(256)
            Assert.Equal({unreachable}, MessagesWhileClicking(main.CheckForUpdatesToolStripMenuItem))
            Assert.Equal({unreachable}, MessagesWhileClicking(main.BFBotCheckUpdates))
            Assert.False(Application.OpenForms.OfType(Of UpdateCheckForm).Any())
        End Using
    End Sub

    ''' <summary>Clicks the item and closes each message box that the check shows, returning its caption and text.</summary>
    Private Shared Function MessagesWhileClicking(ByVal item As ToolStripItem) As List(Of String)
        Dim boxes As New List(Of Form)
        Dim messages As New List(Of String)
        Dim checkOpened As Boolean
        Using poll As New Timer With {.Interval = 100}
            AddHandler poll.Tick,
                Sub()
                    For Each box As Form In Application.OpenForms.Cast(Of Form).ToList()
                        If TypeOf box Is UpdateCheckForm Then checkOpened = True
                        ' Mono's message box keeps its text in this field.
                        Dim textField = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                        If textField Is Nothing OrElse boxes.Contains(box) Then Continue For
                        boxes.Add(box)
                        messages.Add(box.Text & ": " & CStr(textField.GetValue(box)))
                        box.BeginInvoke(New MethodInvoker(AddressOf box.Close))
                    Next
                End Sub
            poll.Start()
            item.PerformClick()
        End Using
        Assert.True(checkOpened)
        Return messages
    End Function
End Class
