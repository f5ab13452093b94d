''' <summary>
''' Runs the uninstaller's hooks against the real registry and checks the result: the code and type
''' settings are copied to the machine key as C and T, and the user settings and the startup entry
''' are removed. The constructor snapshots the three keys involved through Cima and Salva, then
''' clears the settings and the startup value. Dispose deletes each touched subtree and replays the
''' snapshot, so the snapshot must be taken before anything is deleted.
''' </summary>
Public Class IstruzioniDisinstallazioneTests
    Implements IDisposable

    Const App As String = "PaperSaver.NET MP"
    Const Impostazioni As String = "Software\VB and VBA Program Settings\" & App
    Const Codice As String = "SOFTWARE\{AB4B51C8-BC9F-423b-BFEC-5CE22AA5E417}"
    Const Avvio As String = "Software\Microsoft\Windows\CurrentVersion\Run"

    ' Mono's Installer.Uninstall is empty; its InstallUtil calls OnBeforeUninstall and
    ' OnAfterUninstall itself, as this does.
    Private Class Host
        Inherits IstruzioniDisinstallazione

        Public Sub Disinstalla()
            ' Both hooks get a fresh Context and one shared state table, and they are called in
            ' the order an install host uses, before and then after.
            Context = New InstallContext()
            Dim stato As New Hashtable()
            OnBeforeUninstall(stato)
            OnAfterUninstall(stato)
        End Sub
    End Class

    ' The keys the uninstaller touches, and a copy of what was in them: root, key, and value
    ' name, value and kind (Nothing for the key itself).
    Private ReadOnly toccate As New List(Of Object())
    Private ReadOnly copia As New List(Of Object())

    Public Sub New()
        Dim radici = {Registry.CurrentUser, Registry.LocalMachine, Registry.LocalMachine}
        Dim percorsi = {Impostazioni, Codice, Avvio}
        For i = 0 To 2
            ' This runs before anything is written, so Dispose removes only what the run added:
            ' the first missing level of a path, or an existing key itself, which is then rebuilt
            ' from copia.
            Dim c = Cima(radici(i), percorsi(i))
            toccate.Add({radici(i), c})
            Salva(radici(i), c)
        Next
        ' Both start empty, so the tests see only the settings they write themselves; CreateSubKey
        ' opens the Run key for writing and creates it when absent.
        Registry.CurrentUser.DeleteSubKeyTree(Impostazioni, False)
        Using k = Registry.LocalMachine.CreateSubKey(Avvio)
            k.DeleteValue(App, False)
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each t In toccate
            t(0).DeleteSubKeyTree(t(1), False)
        Next
        For Each v In copia
            Using k = v(0).CreateSubKey(v(1))
                If v(2) IsNot Nothing Then k.SetValue(v(2), v(3), v(4))
            End Using
        Next
    End Sub

    ' The outermost key of the path that does not exist, or the path itself.
    Private Shared Function Cima(radice As RegistryKey, percorso As String) As String
        ' Example: if Software and its child exist but the app key does not, the loop returns the
        ' full path at i = 3; if Software itself is missing, it returns just Software at i = 1.
        Dim parti = percorso.Split("\"c)
        For i = 1 To parti.Length
            Using k = radice.OpenSubKey(String.Join("\", parti, 0, i))
                If k Is Nothing Then Return String.Join("\", parti, 0, i)
            End Using
        Next
        Return percorso
    End Function

    Private Sub Salva(radice As RegistryKey, percorso As String)
        Using k = radice.OpenSubKey(percorso)
            If k Is Nothing Then Return
            ' The entry with no value name recreates the key even when it holds no values;
            ' DoNotExpandEnvironmentNames and the stored kind let expandable strings go back
            ' unexpanded.
            copia.Add({radice, percorso, Nothing, Nothing, Nothing})
            For Each n In k.GetValueNames()
                copia.Add({radice, percorso, n, k.GetValue(n, Nothing, RegistryValueOptions.DoNotExpandEnvironmentNames), k.GetValueKind(n)})
            Next
            For Each s In k.GetSubKeyNames()
                Salva(radice, percorso & "\" & s)
            Next
        End Using
    End Sub

    <Fact> Public Sub CopiaCodiceEdEliminaImpostazioni()
        SaveSetting(App, "Config", "RegKey", "ABCD-1234")
        SaveSetting(App, "Config", "Type", "2")
        SaveSetting(App, "Columns", "Document", "120")
        SaveSetting(App, "Panel", "Height", "80")
        Registry.LocalMachine.CreateSubKey(Avvio).SetValue(App, "PaperSaverNET.exe")

        Call New Host().Disinstalla()

        Using k = Registry.LocalMachine.OpenSubKey(Codice)
            Assert.Equal("ABCD-1234", k.GetValue("C"))
            Assert.Equal("2", k.GetValue("T"))
        End Using
        Assert.Null(Registry.CurrentUser.OpenSubKey(Impostazioni))
        Assert.Null(Registry.LocalMachine.OpenSubKey(Avvio).GetValue(App))
    End Sub

    <Fact> Public Sub SezioneMancanteNonLasciaImpostazioni()
        SaveSetting(App, "Config", "RegKey", "ABCD-1234")
        SaveSetting(App, "Panel", "Height", "80")

        ' Columns and the Run value are missing: no error escapes.
        Call New Host().Disinstalla()

        Assert.Null(Registry.CurrentUser.OpenSubKey(Impostazioni))
    End Sub
End Class
