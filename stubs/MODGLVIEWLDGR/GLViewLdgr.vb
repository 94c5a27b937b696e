' Stand-in for the ERP's General Ledger module (MODGLVIEWLDGR.dll), which is not part of this
' project: it lists the entries of account sLinkDoc of branch sBranCode up to mcalcdate and
' their closing balance (debit less credit).
Imports MySql.Data.MySqlClient

''' <summary>
''' On load, unions gltran rows, split into debit or credit by the sign of amount times drcrsign,
''' with both sides of gltranlink, skipping rows whose iscancel is positive, sorted by date.
''' </summary>
Public Class GLViewLdgr
    Inherits Form
    Friend DataGridView1 As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}
    Friend tbalance As New TextBox With {.Dock = DockStyle.Bottom, .ReadOnly = True}

    Private Sub GLViewLdgr_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = sMenudesc & " : " & sLinkDoc
        Me.Size = New System.Drawing.Size(500, 400)
        Controls.Add(DataGridView1)
        Controls.Add(tbalance)
        Dim sWhere As String = " where brancode=@bran and vochdate<=@date and (iscancel is null or iscancel<=0) and "
        Dim qur As String = "select vochdate as VochDate,greatest(amount*drcrsign,0) as Debit,greatest(-amount*drcrsign,0) as Credit " &
            "from gltran" & sYearTag & sWhere & "acctcode=@acct union all " &
            "select vochdate,dramount,0 from gltranlink" & sYearTag & sWhere & "dracctcode=@acct union all " &
            "select vochdate,0,cramount from gltranlink" & sYearTag & sWhere & "cracctcode=@acct order by 1"
        Dim dtLdgr As New DataTable
        Using cn As New MySqlConnection(dsnCompStr)
            Dim da As New MySqlDataAdapter(qur, cn)
            da.SelectCommand.Parameters.AddWithValue("@bran", sBranCode)
            da.SelectCommand.Parameters.AddWithValue("@date", mcalcdate.Date)
            da.SelectCommand.Parameters.AddWithValue("@acct", sLinkDoc)
            da.Fill(dtLdgr)
        End Using
        DataGridView1.DataSource = dtLdgr
        tbalance.Text = Format(Val(dtLdgr.Compute("sum(Debit)", "").ToString) - Val(dtLdgr.Compute("sum(Credit)", "").ToString), "#,#00.00")
    End Sub
End Class
