' Designer-side declarations for the main window: disposal of designer components, DotNetBar
' buttons and panels, a user32 key-state import, shared title and date values, and per-instance
' state fields.
Imports cspRefInterface
Imports cspAddServiceAD

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True, meaning an explicit Dispose
        ' call rather than finalization.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call sits in Finally, so the form's own resources are released even if
            ' disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, Handles clauses can attach event handlers to these
    ''' controls.
    ''' </summary>
    Friend WithEvents btnSelectComVersion As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnHiwebNet1 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnHiwebNet2 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnSuClientSave As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnSuClientDownload As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnMessage As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnServerEMRForm As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents imgClickStore As System.Windows.Forms.PictureBox
    Friend WithEvents btnAdditionalService As DevComponents.DotNetBar.ButtonX
    Friend WithEvents pnlTitle As DevComponents.DotNetBar.PanelEx
    Friend WithEvents btnCef설치 As DevComponents.DotNetBar.ButtonItem

    ''' <summary>
    ''' The high bit of the returned Short is set while the given virtual key is down.
    ''' </summary>
    Private Declare Function GetAsyncKeyState Lib "user32" (ByVal vkey As Integer) As Short

    ''' <summary>
    ''' Arg is Nothing until something assigns it.
    ''' </summary>
    Friend Arg As String()
    ''' <summary>
    ''' Because these are Shared, every frmMain instance sees the same title and date.
    ''' </summary>
    Public Shared appTitle As String
    Public Shared appYmd As Date  '버전
    Private MsgShow As Integer


    Private _clsAddServiceAD As clsAddServiceAD

    ''' <summary>
    ''' A captured SynchronizationContext lets work be posted back to the thread that captured it.
    ''' </summary>
    Private _syncContext As Threading.SynchronizationContext

    Private svPoint As Point
    Private mousePoint As Point

End Class
