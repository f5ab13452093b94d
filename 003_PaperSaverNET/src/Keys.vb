Module Keys

    ''' <summary>
    ''' True when RegKey is the activation code of this computer.
    ''' </summary>
    Friend Function CodiceOK() As Boolean
        Dim RegKey As String = GetSetting("PaperSaver.NET MP", "Config", "RegKey", "")
        Dim sha As New System.Security.Cryptography.SHA256Managed
        Dim hash() As Byte = sha.ComputeHash(System.Text.Encoding.UTF8.GetBytes(UCase(Environment.MachineName) & "{AB4B51C8-BC9F-423b-BFEC-5CE22AA5E417}"))
        Dim Codice As String = BitConverter.ToString(hash, 0, 10)
        Return UCase(Trim(RegKey)) = Codice
    End Function

    ''' <summary>
    ''' Days left of the trial, whose last day the installer writes in RegKey; below zero when
    ''' RegKey is not a date or the day is past.
    ''' </summary>
    Friend Function GiorniDemo() As Integer
        Dim RegKey As String = GetSetting("PaperSaver.NET MP", "Config", "RegKey", "")
        If Not IsDate(RegKey) Then Return -1
        Return DateDiff(DateInterval.Day, Today, CDate(RegKey))
    End Function

    Friend Function VerificaDemo() As Boolean
        Return GiorniDemo() >= 0
    End Function

End Module
