''' <summary>
''' Covers the Trial Balance screen on the sample data: what it shows on opening, and how Show
''' splits each balance into debit and credit under the branch, code-range and date filters. It also
''' covers the checks that stop Show, printing, the branch buttons, the close commands and Enter
''' moving focus. Each test opens its own form through OpenTb, which reloads the session first, so a
''' tweak holds for that test only.
''' </summary>
Public Class TrialBalanceTests
    Private Shared ReadOnly dOct31 As New Date(2026, 10, 31)

    <Fact>
    Public Sub Open_ShowsTheSessionAndReadsBackTheAsOnDate()
        ' The tweak runs after LoadSession has created the parameters folder, so the write
        ' succeeds and the form opens on 30 Sep.
        Dim frm = OpenTb(Sub() System.IO.File.WriteAllText(sStartupPath & "\parameters\calcdate.txt", "2026-09-30"))
        Assert.Equal("Trial Balance @ Sample Traders (ADMIN) Ver. 1.0.0.0", frm.Text)
        Assert.Equal(New Date(2026, 9, 30), frm.calcdate.Value.Date)
        Assert.Equal({"1 - Head Office", "2 - City Branch", "3 - Depot"}, frm.BranchList.Items.Cast(Of String))
        Assert.Equal({"1 - Head Office"}, frm.BranchList.CheckedItems.Cast(Of String))
        Assert.True(frm.BranchList.Visible And frm.BranAll.Visible And frm.BranDefault.Visible And frm.cmdPrnt.Visible)
        Assert.Equal("3. INCLUDING OPENING", frm.openparameter.Text)
        frm.Close()
    End Sub

    <Fact>
    Public Sub Open_HidesPrintAndBranchesWhenTheSessionHasNone()
        Dim frm = OpenTb(Sub()
                             System.IO.File.Delete(sStartupPath & "\parameters\calcdate.txt")
                             ' With this access string and a single branch, the print button and
                             ' the branch controls are hidden.
                             sAccess = "1110111"
                             snoofbranches = 1
                         End Sub)
        Assert.Equal(Today, frm.calcdate.Value.Date)
        Assert.False(frm.cmdPrnt.Visible Or frm.BranchList.Visible Or frm.BranAll.Visible Or frm.BranDefault.Visible)
        frm.Close()
    End Sub

    <Fact>
    Public Sub Show_SplitsBalancesIntoDebitAndCreditAndRemembersTheDate()
        Dim frm = ShowTb(dOct31)
        ' cancelled rows (rent 999, sales 400) and the entries of 20 Nov are left out
        Assert.Equal("1001:62800:0 1002:10000:0 2001:0:70000 3001:0:5800 4001:3000:0", Rows(frm))
        ' Debits 62800+10000+3000 and credits 70000+5800 both total 75800, so the difference of 0
        ' shows as 00.00 under the #,#00.00 pattern.
        Assert.Equal({"75,800.00", "75,800.00", "00.00"}, {frm.tdebit.Text, frm.tcredit.Text, frm.diff.Text})
        Assert.Equal("S.No.", frm.DataGridView1.Columns(0).HeaderText)
        Assert.Equal(5, frm.DataGridView1.Rows(4).Cells(0).Value)
        frm.Close()
        ' A new form reads back the date that Show saved.
        frm = OpenTb()
        Assert.Equal(dOct31, frm.calcdate.Value.Date)
        frm.Close()
    End Sub

    <Fact>
    Public Sub Show_KeepsToTheCheckedBranchesTheCodeRangeAndTheDate()
        ' This shows only the user's branch: account 1001 holds 37700 here, but 63500 for all
        ' branches at the same date.
        Dim frm = ShowTb(New Date(2026, 12, 1), False)
        Assert.Equal("1001:37700:0 1002:10000:0 2001:0:50000 3001:0:700 4001:3000:0", Rows(frm))
        frm.BranAll.PerformClick()
        frm.acctcdfm.Text = "1001"
        frm.acctcdto.Text = "1002"
        frm.cmdShow.PerformClick()
        Assert.Equal("1001:63500:0 1002:10000:0", Rows(frm))
        ' An empty To takes the From code, and further down an empty From takes the To code.
        frm.acctcdto.Text = ""
        frm.cmdShow.PerformClick()
        Assert.Equal("1001", frm.acctcdto.Text)
        frm.acctcdfm.Text = ""
        frm.acctcdto.Text = "2001"
        frm.cmdShow.PerformClick()
        Assert.Equal("2001", frm.acctcdfm.Text)
        Assert.Equal("2001:0:70000", Rows(frm))
        ' A range holding no accounts leaves the grid empty and every total at 00.00.
        frm.acctcdfm.Text = "5001"
        frm.acctcdto.Text = "5999"
        frm.cmdShow.PerformClick()
        Assert.Equal({"", "00.00", "00.00", "00.00"}, {Rows(frm), frm.tdebit.Text, frm.tcredit.Text, frm.diff.Text})
        frm.Close()
    End Sub

    <Fact>
    Public Sub Show_StopsOnItsChecks()
        Dim frm = OpenTb(Sub() sReportLimitDays = 30)
        frm.BranchList.SetItemChecked(0, False)
        Assert.Equal({"Invalid Branch Selection!"}, Dialogs(Sub() frm.cmdShow.PerformClick()))
        frm.BranDefault.PerformClick()
        ' Today passes the date check, so the code order is what fails next.
        frm.calcdate.Value = Today
        frm.acctcdfm.Text = "2001"
        frm.acctcdto.Text = "1001"
        Assert.Equal({"Code <To> must be greater or equal to Code <From>"}, Dialogs(Sub() frm.cmdShow.PerformClick()))
        frm.acctcdfm.Text = ""
        ' 100 days back breaks the 30-day limit: the message names today less 30, the picker is
        ' reset to it, and nothing is loaded.
        frm.calcdate.Value = Today.AddDays(-100)
        Dim limit = Today.AddDays(-30)
        Assert.Equal({"Please dont use date beyond { " & Format(limit, "dd/MM/yyyy") & " } "}, Dialogs(Sub() frm.cmdShow.PerformClick()))
        Assert.Equal(limit, frm.calcdate.Value.Date)
        Assert.Null(frm.DataGridView1.DataSource)
        frm.Close()
    End Sub

    <Fact>
    Public Sub Print_OpensTheReportOrSaysThereIsNoData()
        Dim frm = OpenTb()
        ' Before any Show there is nothing to print; after one, the report window opens modally
        ' and Dialogs closes it.
        Assert.Equal({"Data not exist for selected criteria"}, Dialogs(Sub() frm.cmdPrnt.PerformClick()))
        frm.cmdShow.PerformClick()
        Assert.Equal({"ShowHTMLRpt"}, Dialogs(Sub() frm.cmdPrnt.PerformClick()))
        frm.Close()
    End Sub

    <Fact>
    Public Sub BranchButtons_CheckAllOrTheUsersBranch()
        Dim frm = OpenTb()
        frm.BranAll.PerformClick()
        Assert.Equal(3, frm.BranchList.CheckedItems.Count)
        frm.BranDefault.PerformClick()
        Assert.Equal({"1 - Head Office"}, frm.BranchList.CheckedItems.Cast(Of String))
        frm.Close()
    End Sub

    <Fact>
    Public Sub CloseExitAndFileExit_CloseTheScreen()
        ' Closing a modeless form disposes it, so IsDisposed shows that the close happened.
        For Each pick In New Func(Of GLViewTb2c, ToolStripItem)() {Function(f) f.cmdExt, Function(f) f.ExitToolStripMenuItem, Function(f) f.ExitToolStripMenuItem2}
            Dim frm = OpenTb()
            pick(frm).PerformClick()
            Assert.True(frm.IsDisposed)
        Next
    End Sub

    <Fact>
    Public Sub Enter_MovesOnAsTab()
        Dim frm = OpenTb()
        Dim visited As New List(Of String)
        Dim tmr As New Timer With {.Interval = 300}
        AddHandler tmr.Tick, Sub()
                                 ' Both statements belong to the single-line If: while another
                                 ' window is active, the tick only reactivates the form.
                                 If Form.ActiveForm IsNot frm Then frm.Activate() : Return
                                 If visited.Count = 0 Then frm.calcdate.Focus()
                                 visited.Add(frm.ActiveControl.Name)
                                 If visited.Count < 4 Then SendKeys.Send("{ENTER}") Else tmr.Stop() : frm.Close()
                             End Sub
        tmr.Start()
        ' Runs the form's own message loop so SendKeys reaches it; closing the form after the
        ' fourth name ends the loop.
        Application.Run(frm)
        Assert.Equal({"calcdate", "openparameter", "acctcdfm", "acctcdto"}, visited)
    End Sub
End Class
