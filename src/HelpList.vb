''' <summary>
''' Shows a modal pick list: the caller fills dtHelp, sets sField (the column to return) and
''' sRetValue (the current value), calls ShowDialog and reads sRetValue back. Enter, or a double
''' click on a data row, copies the current row's sField into sRetValue before closing. Escape
''' closes and keeps the value that was passed in.
''' </summary>
Public Class HelpList
    Friend dtHelp As New DataTable
    Friend sField, sRetValue As String

    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        Select Case keyData
            Case Keys.Enter
                PickRow()
                Return True
            Case Keys.Escape
                Me.Close()
                Return True
            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select
    End Function

    Private Sub HelpList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dgvHelp.DataSource = dtHelp
        Dim cnt As Integer
        For cnt = 0 To dgvHelp.Rows.Count - 1
            ' When several rows match, the last one becomes current, because the loop never stops
            ' early.
            If dgvHelp.Rows(cnt).Cells(sField).Value.ToString = sRetValue Then
                dgvHelp.CurrentCell = dgvHelp.Rows(cnt).Cells(0)
            End If
        Next
    End Sub

    Private Sub dgvHelp_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvHelp.CellDoubleClick
        If e.RowIndex >= 0 Then
            PickRow()
        End If
    End Sub

    Private Sub PickRow()
        If dgvHelp.CurrentRow IsNot Nothing Then
            sRetValue = dgvHelp.CurrentRow.Cells(sField).Value.ToString
        End If
        Me.Close()
    End Sub
End Class
