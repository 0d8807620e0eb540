Namespace Bootstrap
    Friend Module ErrorReporter
        ''' <summary>
        ''' Shows the error in the main window's status bar.
        ''' </summary>
        Friend Sub ShowErrorInBar(ByVal ex As Exception, ByVal context As String)
            My.Forms.frmSMC.doError(ex, context)
        End Sub
    End Module

    ''' <summary>
    ''' Reads HtmlFormatter's string table, which is not part of this source; nothing here holds
    ''' or decodes those strings.
    ''' </summary>
    Friend Module ResourceStrings
        Friend Function GetString(ByVal id As Integer) As String
            Throw New NotSupportedException("The string table is not part of this source.")
        End Function
    End Module
End Namespace
