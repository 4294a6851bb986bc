' Sets the Internet Explorer FEATURE_BROWSER_EMULATION value for the running executable so its
' embedded browser control renders in a chosen IE mode. FixBrowserVersion gets the mode from
' GetEmbVersion, which uses a client setup value or, below 8, the highest IE version in the
' registry. FixBrowserVersion_Internal writes it under HKEY_LOCAL_MACHINE only when the stored
' value differs, and the caller's empty Catch swallows any failure.
Imports Microsoft.Win32
Imports cspModCommon.modCommon

Public Class clsRegistry
    Public Shared Sub FixBrowserVersion()
        Try
            Dim appName As String = System.IO.Path.GetFileNameWithoutExtension(System.Reflection.Assembly.GetExecutingAssembly().Location)
            Dim ieEvm As Integer = GetEmbVersion()
            FixBrowserVersion_Internal("HKEY_LOCAL_MACHINE", appName & ".exe", ieEvm)
        Catch
        End Try

    End Sub


    Private Shared Function GetEmbVersion() As Integer
        ' Non-numeric setup text gives 0 through Val and so falls back to the registry lookup.
        Dim brsVer As Integer = CInt(Val(clientSetupRead("0002", "37")))
        If brsVer < 8 Then
            brsVer = GetBrowserVersion()
        End If
        Dim ieEvm As Integer
        If brsVer > 9 Then
            ' For example, 11 gives 11001, 9 gives 9999 and 8 gives 8888; anything below 8,
            ' including 0 from an empty registry lookup, gives 7000.
            ieEvm = brsVer * 1000 + 1
        ElseIf brsVer > 7 Then
            ieEvm = brsVer * 1111
        Else
            ieEvm = 7000
        End If

        Return ieEvm
    End Function

    Private Shared Function GetBrowserVersion() As Integer
        Dim nm As String = "HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Internet Explorer"
        Dim iTags As String() = {"svcVersion", "svcUpdateVersion", "Version", "W2kVersion"}

        Dim sVer As Integer = 0
        For i As Integer = 0 To iTags.Length - 1
            ' The major version is the text before the first dot, e.g. "11.0.19041" becomes 11;
            ' the largest over the four names is returned, and unparsable values add nothing.
            Dim regVal As String = Convert.ToString(Registry.GetValue(nm, iTags(i), "0"))
            If regVal <> Nothing Then
                Dim ver As Integer = regVal.IndexOf(".")
                If ver > 0 Then
                    regVal = regVal.Substring(0, ver)
                End If
                Dim temp As Integer = 0
                If Integer.TryParse(regVal, temp) Then
                    sVer = Math.Max(sVer, temp)
                End If
            End If
        Next

        Return sVer
    End Function

    Private Shared Sub FixBrowserVersion_Internal(root As String, appName As String, ieVer As Integer)
        Dim Key As RegistryKey = Nothing
        Try
            If Environment.Is64BitOperatingSystem Then
                Key = Registry.LocalMachine.CreateSubKey("SOFTWARE\\Wow6432Node\\Microsoft\\Internet Explorer\\Main\\FeatureControl\\FEATURE_BROWSER_EMULATION")
            Else
                Key = Registry.LocalMachine.CreateSubKey("SOFTWARE\\Microsoft\\Internet Explorer\\Main\\FeatureControl\\FEATURE_BROWSER_EMULATION")
            End If

            If Key IsNot Nothing Then
                Dim currentVer As Object = Key.GetValue(appName)
                ' An equal stored value returns early, so the registry is only written when the
                ' mode changes.
                If IsNumeric(currentVer) AndAlso CInt(currentVer) = ieVer Then
                    Return
                End If
            End If

            Key.SetValue(appName, ieVer, RegistryValueKind.DWord)
        Finally
            If Key IsNot Nothing Then
                Key.Close()
            End If
        End Try
    End Sub

End Class
