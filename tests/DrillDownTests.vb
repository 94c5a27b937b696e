''' <summary>
''' Opens the Trial Balance for the user's branch as on 31 Oct 2026 and double-clicks the grid. On
''' the header row (index -1) no form opens. On the first row the ledger of account 1001 opens,
''' showing that row's debit less credit.
''' </summary>
Public Class DrillDownTests
    <Fact>
    Public Sub DoubleClick_OpensTheLedgerOfTheRowsAccountWithItsBalance()
        Dim frm = ShowTb(New Date(2026, 10, 31), False)
        Dim nOpen = Application.OpenForms.Count
        Raise(frm, "DataGridView1_CellDoubleClick", frm.DataGridView1, New DataGridViewCellEventArgs(1, -1))
        Assert.Equal(nOpen, Application.OpenForms.Count)
        Raise(frm, "DataGridView1_CellDoubleClick", frm.DataGridView1, New DataGridViewCellEventArgs(1, 0))
        Dim ldgr = Application.OpenForms(nOpen)
        Assert.Equal("General Ledger : 1001", ldgr.Text)
        Dim row = frm.DataGridView1.Rows(0)
        Assert.Equal(Format(Val(row.Cells("Debit").Value.ToString) - Val(row.Cells("Credit").Value.ToString), "#,#00.00"),
                     ldgr.Controls.OfType(Of TextBox).Single().Text)
        ldgr.Close()
        frm.Close()
    End Sub
End Class
