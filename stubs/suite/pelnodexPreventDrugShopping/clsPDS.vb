' Stand-in for pelnodexPreventDrugShopping.dll (loaded by file name): clsPDS.PDSPopUpShow opens a window naming the call and the user ID.
Imports SuiteStandIn

Namespace Global.pelnodexPreventDrugShopping

    Public Class clsPDS
        Public Sub PDSPopUpShow(userId As String)
            Call New StandInWindow("pelnodexPreventDrugShopping", "PDSPopUpShow", "userId", userId).Show()
        End Sub
    End Class

End Namespace
