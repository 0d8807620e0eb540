Imports SMCreator

Namespace Bootstrap
    ''' <summary>
    ''' The names the program's files reach its shared parts by: the one main window and its splash
    ''' screen.
    ''' </summary>
    Friend Module AppServices
        Friend ReadOnly Property Commands() As frmSMC
            Get
                Return My.Forms.frmSMC
            End Get
        End Property

        Friend ReadOnly Property frmSplash() As SplashScreen1
            Get
                Return My.Forms.SplashScreen1
            End Get
        End Property

        Friend NotInheritable Class Forms
            Friend Shared ReadOnly Property Commands() As frmSMC
                Get
                    Return AppServices.Commands
                End Get
            End Property
        End Class

        Friend NotInheritable Class ServiceLocator
            Friend Shared ReadOnly Property Commands() As frmSMC
                Get
                    Return AppServices.Commands
                End Get
            End Property
        End Class
    End Module

    Friend Module ErrorReporter
        ''' <summary>
        ''' Shows the error in the main window's status bar.
        ''' </summary>
        Friend Sub ShowErrorInBar(ByVal ex As Exception, ByVal context As String)
            Commands.doError(ex, context)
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
