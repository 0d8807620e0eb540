' Sets up the Windows Forms application host and makes startup depend on a license. Shared fields
' build a license source from an embedded XML parameter block and a per-user folder under local
' application data, and the Startup handler loads a license from it before the main form is
' created. While no license is loaded, a dialog offers to continue, to cancel, or to run an
' activation form whose result is checked on the next pass.
Option Strict On
Option Explicit On

Imports Microsoft.VisualBasic.ApplicationServices
Imports SMCreator
Imports System.Security.Permissions
Namespace Bootstrap

    Partial Friend Class AppStartup
        Inherits WindowsFormsApplicationBase

        ''' <summary>
        ''' The XML parameter block is passed unchanged to the LicenseSource constructor below.
        ''' </summary>
        Const _AuthenticatedLicense As String = "<AuthenticatedLicenseParameters>" & _
                                            "  <EncryptedLicenseParameters>" & _
                                            "    <ProductName>SiteMap Creator</ProductName>" & _
                                            "    <RSAKeyValue>" & _
                                            "      <Modulus>YOUR_LICENSE_MODULUS</Modulus>" & _
                                            "      <Exponent>AQAB</Exponent>" & _
                                            "    </RSAKeyValue>" & _
                                            "    <DesignSignature>YOUR_DESIGN_SIGNATURE</DesignSignature>" & _
                                            "    <RuntimeSignature>YOUR_RUNTIME_SIGNATURE</RuntimeSignature>" & _
                                            "    <KeyStrength>7</KeyStrength>" & _
                                            "  </EncryptedLicenseParameters>" & _
                                            "  <AuthenticationServerURL>http://licensing.example/authenticate/authenticationservice.asmx</AuthenticationServerURL>" & _
                                            "  <ServerRSAKeyValue>" & _
                                            "    <Modulus>YOUR_SERVER_MODULUS</Modulus>" & _
                                            "    <Exponent>AQAB</Exponent>" & _
                                            "  </ServerRSAKeyValue>" & _
                                            "</AuthenticatedLicenseParameters>"

        Dim _Version As Integer = 15
        Shared _AuthenticatedLicense1 As AuthenticatedLicense
        Shared _LicenseFolder As String = System.Environment.GetFolderPath( _
                                              Environment.SpecialFolder.LocalApplicationData) & "\Site Map Creator\"
        ''' <summary>
        ''' Shared initializers run in declaration order, so this must stay after _LicenseFolder;
        ''' placed above it, the folder argument would still be Nothing.
        ''' </summary>
        Shared aLicenseManager As New LicenseSource(_AuthenticatedLicense, _LicenseFolder)

        Public Sub New()
            ' Windows authentication makes My.User reflect the signed-in Windows account.
            MyBase.New(AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutDownStyle = ShutdownMode.AfterMainFormCloses
        End Sub


        Public ReadOnly Property StartupCount() As Integer
            Get
                Return _Version
            End Get
        End Property

        Private Sub MyApplication_Startup(sender As Object, e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup

            ' Nothing here means no stored license could be loaded, and that starts the dialog
            ' loop.
            _AuthenticatedLicense1 = aLicenseManager.LoadAuthenticatedLicense(True)

            ' Any unmatched ResultKind, or an activation that returns Nothing, repeats the loop
            ' with a new dialog.
            While _AuthenticatedLicense1 Is Nothing
                Dim SplashScreen As New TrialTracker("License Validation")

                Dim MySplashScreen As New LicenseDialog
                MySplashScreen.TopMost = True


                Dim userAction As ResultKind = _
                    MySplashScreen.ShowSplashScreen(SplashScreen)

                Select Case userAction
                    Case ResultKind.Continue
                        ' This leaves with the license still Nothing, and startup goes on to
                        ' create the main form anyway.
                        Exit Sub
                    Case ResultKind.Cancel
                        ' The framework shows the splash screen before Startup runs, so it must be
                        ' hidden here before startup is cancelled.
                        Me.HideSplashScreen()
                        ' Setting Cancel makes the framework skip creating the main form and end
                        ' the application.
                        e.Cancel = True
                        Exit Sub
                    Case ResultKind.BuyLicence
                        Dim aLicenceFrm As New LicenseActivator
                        _AuthenticatedLicense1 = _
                        aLicenceFrm.ShowLicenceForm(aLicenseManager, _AuthenticatedLicense1)

                End Select

            End While

        End Sub

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = My.Forms.frmSMC
        End Sub
        Protected Overrides Sub OnCreateSplashScreen()
            Me.SplashScreen = My.Forms.SplashScreen1
        End Sub
    End Class
    ''' <summary>
    ''' It holds no data; the string given to the constructor is not kept.
    ''' </summary>
    Public Class AssemblyInfoAttribute
        Inherits Attribute

        Public Sub New(ByVal str As String)

        End Sub
    End Class
End Namespace
