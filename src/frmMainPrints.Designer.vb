<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmMainPrints
    Inherits DevExpress.XtraBars.FluentDesignSystem.FluentDesignForm

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents FluentDesignFormContainer1 As DevExpress.XtraBars.FluentDesignSystem.FluentDesignFormContainer
    Friend WithEvents FluentDesignFormControl1 As DevExpress.XtraBars.FluentDesignSystem.FluentDesignFormControl
    Friend WithEvents sprTest As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTest_Sheet1 As FarPoint.Win.Spread.SheetView

    Public public_Main As Object
End Class
