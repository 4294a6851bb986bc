' Stand-in for pelnodexEMRAuth.dll (loaded by file name): clsEMRAuth.EMRSignPadSetup opens a window naming the call.
Imports SuiteStandIn

Namespace Global.pelnodexEMRAuth

    Public Class clsEMRAuth
        Public Sub EMRSignPadSetup()
            Call New StandInWindow("pelnodexEMRAuth", "EMRSignPadSetup").Show()
        End Sub
    End Class

End Namespace
