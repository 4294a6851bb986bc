' Stand-in for cspKicho.dll (loaded by file name): clsKicho.mainUpdateCall opens a window naming the call.
Imports SuiteStandIn

Namespace Global.cspKicho

    Public Class clsKicho
        Public Sub mainUpdateCall()
            Call New StandInWindow("cspKicho", "mainUpdateCall").Show()
        End Sub
    End Class

End Namespace
