' Stand-in for cspcommon.dll (loaded by file name): clspublic.getWindowsVersion, the major version of the running system.
Namespace Global.cspcommon

    Public Class clspublic
        ''' <summary>운영체제 주 버전 (6 = Vista/7 계열)</summary>
        Public Function getWindowsVersion() As Long
            Return Environment.OSVersion.Version.Major
        End Function
    End Class

End Namespace
