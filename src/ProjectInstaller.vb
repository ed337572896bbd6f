Imports System
Imports System.ComponentModel
Imports System.Configuration.Install

''' <summary>
''' RunInstaller(True) lets InstallUtil pick up this installer; it registers one service under
''' LocalSystem, so no user name or password is set.
''' </summary>
<RunInstaller(True)> Public Class ProjectInstaller
    Inherits System.Configuration.Install.Installer

    Public Sub New()
        MyBase.New()

        'Hinweis: Der folgende Aufruf ist für den Designer erforderlich.
        InitializeComponent()

    End Sub

    'Installer overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.EDKB14Installer = New System.ServiceProcess.ServiceProcessInstaller
        Me.ServiceInstaller1 = New System.ServiceProcess.ServiceInstaller
        'EDKB14Installer
        Me.EDKB14Installer.Account = System.ServiceProcess.ServiceAccount.LocalSystem
        Me.EDKB14Installer.Installers.AddRange(New System.Configuration.Install.Installer() {Me.ServiceInstaller1})
        Me.EDKB14Installer.Password = Nothing
        Me.EDKB14Installer.Username = Nothing
        'ServiceInstaller1
        Me.ServiceInstaller1.Description = "EDKB14WS - DSR-Verarbeitung "
        Me.ServiceInstaller1.DisplayName = "EDKB14WS"
        Me.ServiceInstaller1.ServiceName = "EDKB14WS"
        'ProjectInstaller
        Me.Installers.AddRange(New System.Configuration.Install.Installer() {Me.EDKB14Installer})

    End Sub
    ''' <summary>
    ''' The service name given here must equal Service1's ServiceName, or the installed entry will
    ''' not match the running service.
    ''' </summary>
    Friend WithEvents EDKB14Installer As System.ServiceProcess.ServiceProcessInstaller
    Friend WithEvents ServiceInstaller1 As System.ServiceProcess.ServiceInstaller

End Class
