' Stand-in for the licensing library and its authentication server, neither of which can be had.
' It holds and makes no licence: LoadAuthenticatedLicense finds none, and the authentication
' server always refuses, so the program's own licence check stays in force.
Namespace Licensing

    Public Class AuthenticatedLicense
    End Class

    Public Enum ResultKind
        [Continue]
        Cancel
        BuyLicence
    End Enum

    Public Class LicenseSource
        Public Sub New(ByVal parameters As String, ByVal folder As String)
        End Sub

        ''' <summary>
        ''' The licence installed for this program: there is none.
        ''' </summary>
        Public Function LoadAuthenticatedLicense(ByVal validate As Boolean) As AuthenticatedLicense
            Return Nothing
        End Function
    End Class

    Public Class TrialTracker
        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub

        Public ReadOnly Property Name() As String
    End Class

    ''' <summary>
    ''' Stands in for the authentication server: it refuses every key.
    ''' </summary>
    Public NotInheritable Class AuthenticationServer
        Public Shared Function Authenticate(ByVal licenseKey As String) As Boolean
            Return False
        End Function
    End Class

    ''' <summary>
    ''' Says that no licence is installed and asks what to do.
    ''' </summary>
    Public Class LicenseDialog
        Inherits Form

        Private _result As ResultKind = ResultKind.Cancel
        Public ReadOnly ContinueButton As New Button With {.Text = "Continue", .Location = New Point(12, 60), .Width = 100}
        Public ReadOnly BuyButton As New Button With {.Text = "Buy licence", .Location = New Point(122, 60), .Width = 100}
        Public ReadOnly CancelBtn As New Button With {.Text = "Cancel", .Location = New Point(232, 60), .Width = 100}

        Public Sub New()
            ClientSize = New Size(344, 96)
            FormBorderStyle = FormBorderStyle.FixedDialog
            StartPosition = FormStartPosition.CenterScreen
            Controls.Add(New Label With {.Text = "No licence is installed for this program.", .Location = New Point(12, 20), .AutoSize = True})
            Controls.AddRange({ContinueButton, BuyButton, CancelBtn})
            AddHandler ContinueButton.Click, Sub() Answer(ResultKind.Continue)
            AddHandler BuyButton.Click, Sub() Answer(ResultKind.BuyLicence)
            AddHandler CancelBtn.Click, Sub() Answer(ResultKind.Cancel)
        End Sub

        Private Sub Answer(ByVal result As ResultKind)
            _result = result
            Close()
        End Sub

        ''' <summary>
        ''' Shows the dialog and gives the choice; closing it is Cancel.
        ''' </summary>
        Public Function ShowSplashScreen(ByVal tracker As TrialTracker) As ResultKind
            Text = tracker.Name
            ShowDialog()
            Return _result
        End Function
    End Class

    ''' <summary>
    ''' Asks for a licence key and has the authentication server check it.
    ''' </summary>
    Public Class LicenseActivator
        Inherits Form

        Public ReadOnly KeyBox As New TextBox With {.Location = New Point(12, 32), .Width = 320}
        Public ReadOnly MessageLabel As New Label With {.Location = New Point(12, 60), .AutoSize = True}
        Public ReadOnly ActivateButton As New Button With {.Text = "Activate", .Location = New Point(122, 90), .Width = 100}
        Public ReadOnly CloseButton As New Button With {.Text = "Close", .Location = New Point(232, 90), .Width = 100}

        Public Sub New()
            Text = "Licence activation"
            ClientSize = New Size(344, 126)
            FormBorderStyle = FormBorderStyle.FixedDialog
            StartPosition = FormStartPosition.CenterScreen
            Controls.Add(New Label With {.Text = "Licence key:", .Location = New Point(12, 12), .AutoSize = True})
            Controls.AddRange({KeyBox, MessageLabel, ActivateButton, CloseButton})
            AddHandler ActivateButton.Click, AddressOf ActivateKey
            AddHandler CloseButton.Click, Sub() Close()
        End Sub

        Private Sub ActivateKey()
            If Not AuthenticationServer.Authenticate(KeyBox.Text) Then
                MessageLabel.Text = "The authentication server refused this key."
            End If
        End Sub

        ''' <summary>
        ''' Shows the form and gives back the licence it was handed, as no key is ever accepted.
        ''' </summary>
        Public Function ShowLicenceForm(ByVal source As LicenseSource, ByVal license As AuthenticatedLicense) As AuthenticatedLicense
            ShowDialog()
            Return license
        End Function
    End Class
End Namespace
