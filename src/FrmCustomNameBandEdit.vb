''' <summary>
''' Edits the text of one name band (네임밴드) item. The caller hands the item in through np and
''' reads it back after ShowDialog; np.hasEdit tells whether 확인 was pressed.
''' </summary>
Public Class FrmCustomNameBandEdit
    Public np As CustomNamePrintModel

    Private Sub FrmCustomNameBandEdit_Load(sender As Object, e As EventArgs) Handles Me.Load
        If np Is Nothing Then np = New CustomNamePrintModel
        np.hasEdit = False
        txtText.Text = If(np.text, "")
        txtText.SelectAll()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' An emptied text is a valid edit: the caller then clears the cell.
        np.text = Trim(txtText.Text)
        np.hasEdit = True
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub FrmCustomNameBandEdit_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The caller does not dispose it (np stays readable), and under Mono the finalizer of an undisposed dialog fails.
        Me.Dispose()
    End Sub
End Class
