<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Opens the Trial Balance as the start does, and answers the modal windows it opens.
Public Module Session
    Public Function OpenTb(Optional ByVal tweak As Action = Nothing) As GLViewTb2c
        Start.LoadSession()
        If tweak IsNot Nothing Then tweak()
        Dim frm As New GLViewTb2c
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    ' Shows the trial balance as on dAsOn for all branches, or the user's branch alone.
    Public Function ShowTb(ByVal dAsOn As Date, Optional ByVal bAll As Boolean = True) As GLViewTb2c
        Dim frm = OpenTb()
        frm.calcdate.Value = dAsOn
        If bAll Then frm.BranAll.PerformClick()
        frm.cmdShow.PerformClick()
        Return frm
    End Function

    ' The grid's rows as "code:debit:credit".
    Public Function Rows(ByVal frm As GLViewTb2c) As String
        Return String.Join(" ", From r As DataGridViewRow In frm.DataGridView1.Rows
                                Select r.Cells("AcctCode").Value & ":" & Val(r.Cells("Debit").Value.ToString) & ":" & Val(r.Cells("Credit").Value.ToString))
    End Function

    Public Sub Raise(ByVal frm As Form, ByVal sHandler As String, ByVal ParamArray args() As Object)
        frm.GetType().GetMethod(sHandler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, args)
    End Sub

    ' Runs act; each modal window it opens is named in the list (a message box by its text) and
    ' handed to answer, or closed.
    Public Function Dialogs(ByVal act As Action, Optional ByVal answer As Action(Of Form) = Nothing) As List(Of String)
        Dim seen As New List(Of String)
        Dim done As New List(Of Form)
        Dim tmr As New Timer With {.Interval = 200}
        AddHandler tmr.Tick, Sub()
                                 For Each f As Form In Application.OpenForms
                                     If f.Modal AndAlso f.Visible AndAlso Not done.Contains(f) Then
                                         Dim fld = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                         seen.Add(If(fld Is Nothing, f.Name, fld.GetValue(f)))
                                         done.Add(f)
                                         If answer Is Nothing OrElse fld IsNot Nothing Then f.Close() Else answer(f)
                                         Exit For
                                     End If
                                 Next
                             End Sub
        tmr.Start()
        act()
        tmr.Stop()
        Return seen
    End Function
End Module
