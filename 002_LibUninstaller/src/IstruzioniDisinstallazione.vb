Imports System.ComponentModel
Imports System.Configuration.Install
Imports Microsoft.Win32

''' <summary>
''' RunInstaller(True) lets installer tools such as InstallUtil and setup custom actions find and
''' run this class.
''' </summary>
<RunInstaller(True)> Public Class IstruzioniDisinstallazione
    Inherits System.Configuration.Install.Installer

#Region " Component Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()
    End Sub

    'Installer overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer. Modification using the code editor is not supported.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub

#End Region

    Private Sub IstruzioniDisinstallazione_BeforeUninstall(ByVal sender As Object, ByVal e As System.Configuration.Install.InstallEventArgs) Handles MyBase.BeforeUninstall
        ' ***************************************************
        Dim rkLocalMachine As RegistryKey = Registry.LocalMachine
        ' Writing under HKEY_LOCAL_MACHINE needs administrator rights. This is outside any Try, so
        ' a failure stops the handler before any settings are deleted.
        Dim rkSoftware As RegistryKey = rkLocalMachine.CreateSubKey("SOFTWARE\{AB4B51C8-BC9F-423b-BFEC-5CE22AA5E417}")

        ' Must run before DeleteSetting below. GetSetting returns an empty string for a missing
        ' value, so "C" and "T" are always written.
        rkSoftware.SetValue("C", GetSetting("PaperSaver.NET MP", "Config", "RegKey"))
        rkSoftware.SetValue("T", GetSetting("PaperSaver.NET MP", "Config", "Type"))
        rkSoftware.Close()

        Try
            ' DeleteSetting throws for a missing section, so this block stops at the first absent
            ' one; the application key is deleted in its own block below.
            DeleteSetting("PaperSaver.NET MP", "Config")
            DeleteSetting("PaperSaver.NET MP", "Columns")
            DeleteSetting("PaperSaver.NET MP", "Panel")
        Catch exc As Exception
        End Try

        Try
            DeleteSetting("PaperSaver.NET MP")
        Catch exc As Exception
            ' Non ci sono chiavi di registro
        End Try

        Try
            ' ***************************************************
            Dim rkLocalMachine_Programmi As RegistryKey = Registry.LocalMachine
            ' OpenSubKey returns Nothing when the Run key is absent, which the Catch handles. A
            ' missing value is ignored.
            Dim rkSoftware_Programmi As RegistryKey = rkLocalMachine_Programmi.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True)
            rkSoftware_Programmi.DeleteValue("PaperSaver.NET MP", False)
            rkSoftware_Programmi.Close()
        Catch exc As Exception
            ' Non ci sono chiavi di registro
        End Try
    End Sub

End Class
