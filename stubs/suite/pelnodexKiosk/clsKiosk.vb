' Stand-in for pelnodexKiosk.dll (loaded by file name): clsKiosk.KioskSetShow opens a window naming the call and the user.
Imports SuiteStandIn

Namespace Global.pelnodexKiosk

    Public Class clsKiosk
        Public Sub KioskSetShow(userRecord As Object)
            Call New StandInWindow("pelnodexKiosk", "KioskSetShow", "userRecord", userRecord).Show()
        End Sub
    End Class

End Namespace
