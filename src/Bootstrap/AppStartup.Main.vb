Namespace Bootstrap
    Partial Friend Class AppStartup
        ''' <summary>
        ''' Windows Forms needs a single-threaded apartment for its clipboard, dialogs and
        ''' drag-and-drop.
        ''' </summary>
        <STAThread()> _
        Shared Sub Main(ByVal args As String())
            Call New AppStartup().Run(args)
        End Sub
    End Class
End Namespace
