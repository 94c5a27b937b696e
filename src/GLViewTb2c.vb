Imports MySql.Data.MySqlClient
Imports System.Text
Imports System.Math
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms

''' <summary>
''' Form that builds a trial balance as of a chosen date for the checked branches and an optional
''' account-code range. It shows the balances in a grid with debit and credit totals, and can render
''' the grid as HTML for preview, print or an .xls file.
''' </summary>
Public Class GLViewTb2c
    ''' <summary>
    ''' Validation failure count for the show handler; it is reset to zero at the start of each run
    ''' and any value above zero stops the query.
    ''' </summary>
    Dim misErrors As Integer
    Dim mQuery As String
    Dim mErrMessage As String
    ''' <summary>
    ''' Permission flags taken from single characters of sAccess in the Load handler; only AlowPrnt
    ''' is applied to a control here.
    ''' </summary>
    Dim AlowAdd, AlowEdt, AlowDel, AlowPrnt As Boolean
    ''' <summary>
    ''' Result of the last report query. It stays bound to the grid through its DefaultView, and its
    ''' Debit and Credit columns are filled in after loading.
    ''' </summary>
    Dim dtTable As DataTable
    Dim AlowExport, AlowEmail As Boolean

    ''' <summary>
    ''' Makes Enter act like Tab in text boxes, combo boxes and date pickers so the user can move
    ''' through the criteria with Enter; every other key and control falls through to the base
    ''' handler.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        ' The key is read from the message's WParam rather than from keyData, so modifier bits
        ' carried in keyData play no part in the match.
        Dim keyPressed As Keys = CType(msg.WParam.ToInt32(), Keys)
        Select Case keyPressed
            Case Keys.Enter
                Dim sActiveControl As String
                ' The control's type name is upper-cased so the comparisons below ignore case.
                sActiveControl = Me.ActiveControl.GetType().Name.Trim().ToUpper()
                If sActiveControl = "TextBox".ToUpper() Then
                    ' send TAB.
                    SendKeys.Send("{tab}")
                    ' Returning True marks Enter as handled, so the control never sees it after
                    ' the Tab is queued.
                    Return True
                ElseIf sActiveControl = "ComboBox".ToUpper() Then
                    ' send TAB.
                    SendKeys.Send("{tab}")
                    Return True
                ElseIf sActiveControl = "DateTimePicker".ToUpper() Then
                    ' send TAB.
                    SendKeys.Send("{tab}")
                    Return True
                Else
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End If
            Case Else
                ' let the base processing take place
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select

    End Function

    Private Sub GLViewTb2c_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sVersion As String = ""
        ' The version shown in the caption comes from the file named after this assembly, with
        ' ".dll" added, inside sComponentPath.
        Dim sSourceFile As String = Me.GetType().Assembly.GetName().Name
        sSourceFile = sSourceFile & ".dll"

        ' If that file is absent, sVersion stays empty and the caption ends with "Ver. ".
        If System.IO.File.Exists(sComponentPath & "\" & sSourceFile) Then
            Dim finfo = FileVersionInfo.GetVersionInfo(sComponentPath & "\" & sSourceFile)
            sVersion = finfo.FileVersion
        End If

        Me.Text = sMenudesc & " @ " & sCompName & " (" & sUserId & ") " & "Ver. " & sVersion
        ' Each flag is set when the character at that position of sAccess is "1". Position 5 is
        ' not read here, and Mid returns an empty string past the end, which leaves the flag
        ' False.
        AlowAdd = (Mid(sAccess, 1, 1) = "1")
        AlowEdt = (Mid(sAccess, 2, 1) = "1")
        AlowDel = (Mid(sAccess, 3, 1) = "1")
        AlowPrnt = (Mid(sAccess, 4, 1) = "1")
        AlowExport = (Mid(sAccess, 6, 1) = "1")
        AlowEmail = (Mid(sAccess, 7, 1) = "1")

        cmdPrnt.Visible = AlowPrnt
        ' Visibility alone controls access to print; the button is always enabled.
        cmdPrnt.Enabled = True

        ' The last used report date is read from a parameters file that the show handler writes.
        ' Any read or conversion error is skipped, leaving mcalcdate as it was.
        On Error Resume Next
        If System.IO.File.Exists(sStartupPath & "\parameters\calcdate.txt") Then
            mcalcdate = System.IO.File.ReadAllText(sStartupPath & "\parameters\calcdate.txt")
        End If
        On Error GoTo 0
        calcdate.Value = mcalcdate

        Me.Tag = sMenudesc
        BranchList.Enabled = True
        Dim cnt As Integer
        BranchList.Items.Clear()

        ' The items are added in the same order as the rows of dtbranches into a list that was
        ' just cleared, so cnt is both the row index and the item index used to check the current
        ' branch.
        For cnt = 0 To dtbranches.Rows.Count - 1
            BranchList.Items.Add(dtbranches.Rows(cnt).Item("brancode") & " - " & dtbranches.Rows(cnt).Item("brandesc"))
            If dtbranches.Rows(cnt).Item("brancode") = sBranCode Then
                BranchList.SetItemCheckState(cnt, CheckState.Checked)
            End If
        Next

        ' The branch controls are only shown when more than one branch exists; with a single
        ' branch, the pre-checked current branch is used unseen.
        BranchList.Visible = (snoofbranches > 1)
        BranAll.Visible = (snoofbranches > 1)
        BranDefault.Visible = (snoofbranches > 1)
        ' The leading digit of this text picks the date filter in the query; "3" turns that filter
        ' on.
        openparameter.Text = "3. INCLUDING OPENING"
    End Sub

    Private Sub h_acctcdfm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles h_acctcdfm.Click
        ' HelpShow returns the chosen account code, which replaces the text box content; focus
        ' goes back so Enter can continue the tab flow.
        acctcdfm.Text = HelpShow("acctcode", Me.Name, acctcdfm.Text, "acctcode", sBranCode, "")
        acctcdfm.Focus()
    End Sub

    Private Sub h_acctcdto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles h_acctcdto.Click
        acctcdto.Text = HelpShow("acctcode", Me.Name, acctcdto.Text, "acctcode", sBranCode, "")
        acctcdto.Focus()
    End Sub

    ''' <summary>
    ''' F2 opens the same account lookup as the help button.
    ''' </summary>
    Private Sub acctcdfm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles acctcdfm.KeyDown
        If e.KeyCode = Keys.F2 Then
            acctcdfm.Text = HelpShow("acctcode", Me.Name, acctcdfm.Text, "acctcode", sBranCode, "")
            acctcdfm.Focus()
        End If
    End Sub

    Private Sub acctcdto_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles acctcdto.KeyDown
        If e.KeyCode = Keys.F2 Then
            acctcdto.Text = HelpShow("acctcode", Me.Name, acctcdto.Text, "acctcode", sBranCode, "")
            acctcdto.Focus()
        End If
    End Sub

    Private Sub cmdShowReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        Dim qur As String
        ' sbranlist becomes a comma-separated list of the first character of each checked item,
        ' upper-cased. For example, checked items "a - Main" and "B - City" give "A,B".
        sbranlist = ""
        For Each branch As Object In BranchList.CheckedItems
            If Len(Trim(sbranlist)) <> 0 Then
                sbranlist &= ","
            End If
            sbranlist &= Strings.Left(UCase(branch.ToString()), 1)
        Next
        ' At least one branch must be checked, or nothing is queried.
        If Not (Len(Trim(sbranlist)) > 0) Then
            MsgBox("Invalid Branch Selection!")
            Exit Sub
        End If

        mcalcdate = calcdate.Value
        On Error Resume Next
        ' The date is saved in the sDtQuery format so the next Load can restore it; a write
        ' failure is ignored.
        System.IO.File.WriteAllText(sStartupPath & "\parameters\calcdate.txt", Format(mcalcdate, sDtQuery))
        On Error GoTo 0

        ' A nonzero sReportLimitDays caps how far back the date may go. With a limit of 30 and a
        ' date 40 days ago, Days is 41, which exceeds 30. The date is then reset to 30 days before
        ' now and the run stops so the user can retry.
        If sReportLimitDays <> 0 Then
            Dim Days As Integer = DateDiff(DateInterval.Day, mcalcdate, Now())
            Days = Days + 1
            If Days > sReportLimitDays Then
                mcalcdate = Now.AddDays(sReportLimitDays * -1)
                MsgBox("Please dont use date beyond { " & Format(mcalcdate, sDTDefaultFMT) & " } ")
                calcdate.Value = mcalcdate
                Exit Sub
            End If
        End If

        misErrors = 0
        ' If only one end of the account range is filled, it is copied to the other end. From
        ' "1001" with an empty To gives a range of 1001 to 1001. An inverted range is then
        ' rejected using a string comparison.
        If (misErrors <= 0) And (Len(Trim(acctcdfm.Text)) > 0 Or Len(Trim(acctcdto.Text)) > 0) Then
            acctcdto.Text = IIf((Len(Trim(acctcdfm.Text)) > 0) And (Len(Trim(acctcdto.Text)) <= 0), Trim(acctcdfm.Text), Trim(acctcdto.Text))
            acctcdfm.Text = IIf((Len(Trim(acctcdfm.Text)) <= 0) And (Len(Trim(acctcdto.Text)) > 0), Trim(acctcdto.Text), Trim(acctcdfm.Text))
            If (misErrors <= 0) And Trim(acctcdto.Text) < Trim(acctcdfm.Text) Then
                misErrors = misErrors + 1
                MsgBox("Code <To> must be greater or equal to Code <From>")
            End If
        End If

        If misErrors > 0 Then
            Exit Sub
        End If

        ' The query unions three per-branch sources for each account: signed gltran amounts
        ' (amount times drcrsign), debit amounts from gltranlink, and credit amounts from
        ' gltranlink negated. Each source skips cancelled rows. Debit and Credit start as numeric
        ' placeholder columns that are filled in on the client.
        qur = "select dt.AcctCode,dt.AcctDesc," &
            "sum(isnull(dt.closamnt,0)) as ClosAmnt," &
            "00000000000.00 as Debit,00000000000.00 as Credit " &
            "from (" &
            "select a.brancode,a.acctcode,b.acctdesc," &
            "sum(a.amount*a.drcrsign) as closamnt " &
            "from gltran" & sYearTag & " a " &
            "left join glaccts" & sYearTag & " b on b.brancode=a.brancode and b.acctcode=a.acctcode " &
            "where (a.iscancel is null or a.iscancel<=0) "
        If (Len(Trim(acctcdfm.Text)) <> 0 And Len(Trim(acctcdto.Text)) <> 0) Then
            qur = qur & "and a.acctcode between '" & acctcdfm.Text.Replace("'", "''") & "' and '" & acctcdto.Text.Replace("'", "''") & "' "
        End If
        ' When the option's leading digit is "2" or "3", the source is limited to vouchers on or
        ' before the chosen date. Any other digit adds "1=2", which makes that source return no
        ' rows. The same choice is repeated for all three sources.
        If Strings.Left(openparameter.Text, 1) = "2" Or Strings.Left(openparameter.Text, 1) = "3" Then
            qur = qur & "and a.vochdate<='" & Format(mcalcdate, sDtQuery) & "' "
        Else
            qur = qur & "and 1=2 "
        End If
        If Len(Trim(sbranlist)) > 0 Then
            qur = qur & "and a.brancode in(" & sbranlist & ") "
        End If
        qur = qur & "group by a.brancode,a.acctcode,b.acctdesc " &
            "union all " &
            "select a.brancode,a.dracctcode,b.acctdesc," &
            "sum(isnull(a.dramount,0)) as closamnt " &
            "from gltranlink" & sYearTag & " a " &
            "left join glaccts" & sYearTag & " b on b.brancode=a.brancode and b.acctcode=a.dracctcode " &
            "where (a.iscancel is null or a.iscancel<=0) "
        If (Len(Trim(acctcdfm.Text)) <> 0 And Len(Trim(acctcdto.Text)) <> 0) Then
            qur = qur & "and a.dracctcode between '" & acctcdfm.Text.Replace("'", "''") & "' and '" & acctcdto.Text.Replace("'", "''") & "' "
        End If
        If Strings.Left(openparameter.Text, 1) = "2" Or Strings.Left(openparameter.Text, 1) = "3" Then
            qur = qur & "and a.vochdate<='" & Format(mcalcdate, sDtQuery) & "' "
        Else
            qur = qur & "and 1=2 "
        End If
        If Len(Trim(sbranlist)) > 0 Then
            qur = qur & "and a.brancode in(" & sbranlist & ") "
        End If
        qur = qur & "group by a.brancode,a.dracctcode,b.acctdesc " &
            "union all " &
            "select a.brancode,a.cracctcode,b.acctdesc," &
            "sum(isnull(a.cramount,0))*-1 as closamnt " &
            "from gltranlink" & sYearTag & " a " &
            "left join glaccts" & sYearTag & " b on b.brancode=a.brancode and b.acctcode=a.cracctcode " &
            "where (a.iscancel is null or a.iscancel<=0) "
        If (Len(Trim(acctcdfm.Text)) <> 0 And Len(Trim(acctcdto.Text)) <> 0) Then
            qur = qur & "and a.cracctcode between '" & acctcdfm.Text.Replace("'", "''") & "' and '" & acctcdto.Text.Replace("'", "''") & "' "
        End If
        If Strings.Left(openparameter.Text, 1) = "2" Or Strings.Left(openparameter.Text, 1) = "3" Then
            qur = qur & "and a.vochdate<='" & Format(mcalcdate, sDtQuery) & "' "
        Else
            qur = qur & "and 1=2 "
        End If
        If Len(Trim(sbranlist)) > 0 Then
            qur = qur & "and a.brancode in(" & sbranlist & ") "
        End If
        ' The outer query merges branches into one row per account and drops accounts whose net
        ' balance is zero, so a fully settled account never appears.
        qur = qur & "group by a.brancode,a.cracctcode,b.acctdesc " &
            ") dt " &
            "group by dt.acctcode,dt.acctdesc " &
            "having sum(dt.closamnt)<>0 " &
            "order by 1 "

        dtTable = getdataseq(dsnCompType, dsnCompStr, qur)
        Dim dRows As DataRow
        ' A net amount of zero or more goes to Debit, and a negative one goes to Credit as a
        ' positive value. For example, -250.5 becomes Debit 0 and Credit 250.5.
        For Each dRows In dtTable.Rows
            If Val(dRows("closamnt").ToString) >= 0 Then
                dRows("debit") = Val(dRows("closamnt").ToString)
                dRows("credit") = 0
            Else
                dRows("debit") = 0
                dRows("credit") = Math.Abs(Val(dRows("closamnt").ToString))
            End If
        Next
        On Error Resume Next
        ' With no rows, Compute yields DBNull, whose text is empty, so Val below treats it as 0.
        tdebit.Text = dtTable.Compute("sum(debit)", "").ToString
        tcredit.Text = dtTable.Compute("sum(credit)", "").ToString
        On Error GoTo 0
        ' The difference is taken before the totals are formatted, because Val stops at the
        ' thousands separator. Val("1,234.00") would give 1, not 1234.
        diff.Text = Val(tdebit.Text) - Val(tcredit.Text)
        ' The pattern forces at least two integer digits and two decimals, so 5 shows as "05.00"
        ' and 1234.5 as "1,234.50".
        tdebit.Text = Format(Val(tdebit.Text), "#,#00.00")
        tcredit.Text = Format(Val(tcredit.Text), "#,#00.00")
        diff.Text = Format(Val(diff.Text), "#,#00.00")
        DataGridView1.DataSource = dtTable.DefaultView

        With DataGridView1
            .ReadOnly = True
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeColumns = True
            .ColumnHeadersVisible = True
            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
            .SelectionMode = DataGridViewSelectionMode.CellSelect
        End With

        With DataGridView1
            ' These column names must exist in the bound table, because indexing a missing name
            ' throws here.
            .Columns("rowid").Width = 75
            .Columns("rowid").HeaderText = "S.No."
            .Columns("AcctCode").Width = 100
            .Columns("AcctDesc").Width = 300
            .Columns("ClosAmnt").Width = 100
            ' The signed closing amount is hidden, so the grid and the HTML output show only the
            ' Debit and Credit split.
            .Columns("ClosAmnt").Visible = False
            .Columns("Debit").Width = 100
            .Columns("Debit").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Credit").Width = 100
            .Columns("Credit").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With

    End Sub

    Private Sub cmdPrvw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RefrPrnt(1)
    End Sub

    Private Sub cmdPrnt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrnt.Click
        RefrPrnt(2)
    End Sub

    Private Sub cmdXLS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If DataGridView1.Rows.Count <= 0 Then
            MsgBox("No Data Exist to Export!")
            Exit Sub
        End If
    End Sub

    Private Sub cmdPDF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RefrPrnt(4)
    End Sub

    Private Sub cmdeMail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RefrPrnt(5)
    End Sub

    ''' <summary>
    ''' destout selects the output: 1 and 2 both open the HTML rendering of the grid in a modal
    ''' ShowHTMLRpt window.
    ''' </summary>
    Private Sub RefrPrnt(ByVal destout As Integer)
        ' misErrors is reset just before it is tested, so the first branch never runs and checking
        ' begins with the row count.
        misErrors = 0

        If misErrors > 0 Then
        ElseIf DataGridView1.Rows.Count <= 0 Then
            Me.Cursor = System.Windows.Forms.Cursors.Default
            MsgBox("Data not exist for selected criteria")

        ElseIf destout = 1 Or destout = 2 Then
            Me.Cursor = System.Windows.Forms.Cursors.AppStarting
            ' The AppStarting cursor shows only while the HTML is built, and is restored before
            ' the dialog opens.
            Dim tthtml As String = ConvertToHtmlFile()
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Dim ShowHTMLRpt As New ShowHTMLRpt
            With ShowHTMLRpt
                .WebBrowser1.DocumentText = tthtml
                .ShowDialog()
            End With

        End If
    End Sub

    Private Sub GLViewTb2c_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExt.Click
        Me.Close()
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
    End Sub

    ''' <summary>
    ''' Double-clicking a row opens the general ledger for that row's account through ShowSource,
    ''' passing the current session branch.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Dim grCode As Integer = 0
        Dim acct As String = ""
        ' Errors while reading the cells are skipped. If the account cell cannot be read, acct
        ' stays empty and nothing opens.
        On Error Resume Next

        With DataGridView1
            grCode = .Rows(e.RowIndex).Cells("brancode").Value
            acct = .Rows(e.RowIndex).Cells("acctcode").Value
        End With
        On Error GoTo 0
        If Len(Trim(acct)) > 0 Then
            ' sLinkDoc, sFormname and sMenudesc are shared values set here for the form that
            ' ShowSource opens, and they overwrite the current menu description.
            sLinkDoc = acct

            sFormname = "GLVIEWLDGR"
            sMenudesc = "General Ledger"
            ShowSource(sFormname, sLinkDoc, sBranCode)
        End If
    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ExportToExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToExcelToolStripMenuItem.Click
        If DataGridView1.Rows.Count <= 0 Then
            MsgBox("No Data Exist to Export!")
            Exit Sub
        End If
        ' The file saved under the .xls filter contains the same HTML text used for preview, not a
        ' native workbook.
        Dim sfd As New SaveFileDialog With {.Filter = "Excel files (*.xls)|*.xls"}
        If sfd.ShowDialog() = DialogResult.OK Then
            System.IO.File.WriteAllText(sfd.FileName, ConvertToHtmlFile())
        End If

    End Sub

    Private Sub ExitToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem2.Click
        Me.Close()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub cmdShowReport_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub DataGridView1_CellContentClick_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    ''' <summary>
    ''' ClearSelected removes only the highlight; all items are then checked without unchecking any
    ''' first.
    ''' </summary>
    Private Sub BranAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BranAll.Click
        BranchList.ClearSelected()
        Dim cnt As Integer
        For cnt = 0 To BranchList.Items.Count - 1
            BranchList.SetItemCheckState(cnt, CheckState.Checked)
        Next
    End Sub

    ''' <summary>
    ''' Restores the default branch selection: an item stays checked only when Val of its first
    ''' character equals sBranCode, and every other item is unchecked.
    ''' </summary>
    Private Sub BranDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BranDefault.Click
        BranchList.ClearSelected()
        Dim cnt As Integer
        For cnt = 0 To BranchList.Items.Count - 1
            BranchList.SelectedItem = cnt
            If Val(Strings.Left(UCase(BranchList.Items.Item(cnt).ToString), 1)) = sBranCode Then
                BranchList.SetItemCheckState(cnt, CheckState.Checked)
            Else
                BranchList.SetItemCheckState(cnt, CheckState.Unchecked)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds the HTML from what the grid currently shows, not from dtTable. Hidden columns such as
    ''' ClosAmnt are skipped, and the header row uses the grid's header texts.
    ''' </summary>
    Private Function ConvertToHtmlFile() As String
        Dim stringBuilder As New StringBuilder

        stringBuilder.Append("<html xmlns='http://www.w3.org/1999/xhtml'>")
        stringBuilder.Append("<head>")
        stringBuilder.Append("<title>")
        stringBuilder.Append("</title>")
        stringBuilder.Append("<style>")
        stringBuilder.Append("p.ex1 {")
        stringBuilder.Append("padding-bottom: 25px;")
        stringBuilder.Append("}")
        stringBuilder.Append("</style>")
        stringBuilder.Append("</head>")
        stringBuilder.Append("<body>")

        stringBuilder.Append("<br />")
        stringBuilder.Append("<center><h1>" & scompnameprint & "</center></h1>")
        stringBuilder.Append("<center><h3>Trial Balance</center></h3>")
        ' The heading date comes from the picker, which may have been moved back by the day limit
        ' in the show handler.
        stringBuilder.Append("<center><h3>As On dated : " & Format(calcdate.Value, sDTDefaultFMT) & "</center></h3>")
        stringBuilder.Append("<br />")

        stringBuilder.Append("<p class='ex1'>")
        stringBuilder.Append("<table width='100%' align='center' border='1px' cellpadding='5' cellspacing='0' ")
        stringBuilder.Append("style='border: solid 1px blue; font-size: x-small;'>")

        stringBuilder.Append("<tr align='center' valign='top'>")
        Dim cnt As Integer
        For cnt = 0 To DataGridView1.Columns.Count - 1
            If DataGridView1.Columns(cnt).Visible = True Then
                stringBuilder.Append("<td align='center' valign='top' style='border: solid 1px blue;'>")
                stringBuilder.Append(DataGridView1.Columns(cnt).HeaderText)
                stringBuilder.Append("</td>")
            End If
        Next

        stringBuilder.Append("</tr>")

        Dim cnt1 As Integer
        For cnt1 = 0 To DataGridView1.Rows.Count - 1
            stringBuilder.Append("<tr align='left' valign='top'>")
            Dim cnt2 As Integer
            For cnt2 = 0 To DataGridView1.Columns.Count - 1
                If DataGridView1.Columns(cnt2).Visible = True Then
                    ' Columns set to MiddleRight in the show handler (Debit and Credit) are
                    ' written right-aligned; all other visible columns are left-aligned.
                    If DataGridView1.Columns(cnt2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight Then
                        stringBuilder.Append("<td align='right' valign='top' style='border: solid 1px blue;'>")
                        ' Null and blank cells are written as &nbsp so the bordered cell keeps its
                        ' height.
                        If IsDBNull(DataGridView1.Rows(cnt1).Cells(cnt2).Value) Then
                            stringBuilder.Append("&nbsp")
                        ElseIf Len(Trim(DataGridView1.Rows(cnt1).Cells(cnt2).Value)) <= 0 Then
                            stringBuilder.Append("&nbsp")
                        Else
                            stringBuilder.Append(DataGridView1.Rows(cnt1).Cells(cnt2).Value)
                        End If
                        stringBuilder.Append("</td>")
                    Else
                        stringBuilder.Append("<td align='left' valign='top' style='border: solid 1px blue;'>")
                        If IsDBNull(DataGridView1.Rows(cnt1).Cells(cnt2).Value) Then
                            stringBuilder.Append("&nbsp")
                        ElseIf Len(Trim(DataGridView1.Rows(cnt1).Cells(cnt2).Value)) <= 0 Then
                            stringBuilder.Append("&nbsp")
                        Else
                            stringBuilder.Append(DataGridView1.Rows(cnt1).Cells(cnt2).Value)
                        End If
                        stringBuilder.Append("</td>")
                    End If
                End If
            Next
            stringBuilder.Append("</tr>")
        Next

        ' The footer row places the formatted totals from tdebit and tcredit in its fourth and
        ' fifth cells, after an empty cell, a "Total :" label cell and another empty cell.
        stringBuilder.Append("<tr align='center' valign='top'>")
        stringBuilder.Append("<td align='right' valign='top' style='border: solid 1px blue;'>")
        stringBuilder.Append("</td>")
        stringBuilder.Append("<td align='left' valign='top' style='border: solid 1px blue;'>")
        stringBuilder.Append("Total : ")
        stringBuilder.Append("</td>")
        stringBuilder.Append("<td align='left' valign='top' style='border: solid 1px blue;'>")
        stringBuilder.Append("</td>")
        stringBuilder.Append("<td align='center' valign='top' style='border: solid 1px black;'>")
        stringBuilder.Append(tdebit.Text)
        stringBuilder.Append("</td>")
        stringBuilder.Append("<td align='right' valign='top' style='border: solid 1px black;'>")
        stringBuilder.Append(tcredit.Text)
        stringBuilder.Append("</td>")
        stringBuilder.Append("</tr>")

        stringBuilder.Append("</table>")
        stringBuilder.Append("</p>")
        stringBuilder.Append("</body>")
        stringBuilder.Append("</html>")
        Return stringBuilder.ToString
    End Function

End Class
