''' <summary>
''' Drives the account lookup from the Trial Balance's code boxes. Answer acts as the user inside
''' the modal HelpList that Dialogs hands over: it records the listed codes and the starting row,
''' then either picks a code or closes the window.
''' </summary>
Public Class LookupTests
    Private listed As List(Of String)
    Private current As String

    ' Answers the lookup: notes its accounts and current row, then picks sCode with its Enter key, or closes it.
    Private Function Answer(Optional ByVal sCode As String = Nothing) As Action(Of Form)
        Return Sub(f)
                   Dim g As DataGridView = f.Controls("dgvHelp")
                   current = g.CurrentRow.Cells("acctcode").Value
                   listed = (From r As DataGridViewRow In g.Rows Select CStr(r.Cells("acctcode").Value)).ToList
                   If sCode Is Nothing Then
                       f.Close()
                   Else
                       ' The code must be in the list, because IndexOf gives -1 otherwise and the
                       ' row lookup throws.
                       g.CurrentCell = g.Rows(listed.IndexOf(sCode)).Cells(0)
                       ' Enter goes through ProcessCmdKey, so PickRow stores the code and closes
                       ' the lookup.
                       Raise(f, "ProcessCmdKey", New Message, Keys.Enter)
                   End If
               End Sub
    End Function

    <Fact>
    Public Sub F2AndButton_FillTheBoxWithThePickedAccountAndShowUsesIt()
        Dim frm = OpenTb()
        Assert.Equal({"HelpList"}, Dialogs(Sub() Raise(frm, "acctcdfm_KeyDown", frm.acctcdfm, New KeyEventArgs(Keys.F2)), Answer("1002")))
        Assert.Equal("1002", frm.acctcdfm.Text)
        Dialogs(Sub() frm.h_acctcdto.PerformClick(), Answer("2001"))
        Assert.Equal("2001", frm.acctcdto.Text)
        frm.calcdate.Value = New Date(2026, 10, 31)
        frm.cmdShow.PerformClick()
        Assert.Equal("1002:10000:0 2001:0:50000", Rows(frm))
        frm.Close()
    End Sub

    <Fact>
    Public Sub Lookup_ListsTheBranchAccountsAtTheCurrentOneAndCancelKeepsTheBox()
        ' Branch 3 is set after LoadSession, so only its accounts are listed.
        Dim frm = OpenTb(Sub() sBranCode = "3")
        frm.acctcdto.Text = "3001"
        Dialogs(Sub() Raise(frm, "acctcdto_KeyDown", frm.acctcdto, New KeyEventArgs(Keys.F2)), Answer())
        Assert.Equal({"1001", "3001"}, listed)
        ' The lookup started on 3001 because its load moves to the row matching the box's value.
        Assert.Equal("3001", current)
        Assert.Equal("3001", frm.acctcdto.Text)
        frm.Close()
    End Sub
End Class
