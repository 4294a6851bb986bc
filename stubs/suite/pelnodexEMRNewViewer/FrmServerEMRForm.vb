' Stand-in for pelnodexEMRNewViewer.dll (loaded by file name): FrmServerEMRForm, a window naming the program.
Imports SuiteStandIn

Namespace Global.pelnodexEMRNewViewer

    Public Class FrmServerEMRForm
        Inherits StandInWindow

        Public Sub New()
            MyBase.New("pelnodexEMRNewViewer", "FrmServerEMRForm.Show")
            Me.Name = "FrmServerEMRForm"
        End Sub
    End Class

End Namespace
