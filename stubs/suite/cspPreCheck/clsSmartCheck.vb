' Stand-in for cspPreCheck.dll (loaded by file name): clsSmartCheck.smartCheckHospInfo opens a window naming the call and the user.
Imports SuiteStandIn

Namespace Global.cspPreCheck

    Public Class clsSmartCheck
        Public Sub smartCheckHospInfo(userRecord As Object)
            Call New StandInWindow("cspPreCheck", "smartCheckHospInfo", "userRecord", userRecord).Show()
        End Sub
    End Class

End Namespace
