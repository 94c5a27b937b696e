Imports MySql.Data.MySqlClient

Public Module modGlobals
    ' Session globals, set by the program that starts the module.
    Public sComponentPath, sStartupPath, sMenudesc, sCompName, scompnameprint, sUserId As String
    Public sAccess, sBranCode, sbranlist, sYearTag, dsnCompType, dsnCompStr, sLinkDoc, sFormname As String
    Public sDtQuery As String = "yyyy-MM-dd"
    Public sDTDefaultFMT As String = "dd/MM/yyyy"
    Public sReportLimitDays, snoofbranches As Integer
    Public dtbranches As DataTable
    Public mcalcdate As Date

    ' Runs sQuery on the company database; the rows come numbered 1..n in a first column rowid.
    Public Function getdataseq(ByVal sType As String, ByVal sConn As String, ByVal sQuery As String) As DataTable
        Dim dtX As New DataTable
        dtX.Columns.Add("rowid", GetType(Integer))
        If UCase(sType) = "MYSQL" Then
            sQuery = Replace(sQuery, "isnull(", "ifnull(", , , CompareMethod.Text)
        End If
        Using cn As New MySqlConnection(sConn)
            Dim da As New MySqlDataAdapter(sQuery, cn)
            da.Fill(dtX)
        End Using
        Dim cnt As Integer
        For cnt = 0 To dtX.Rows.Count - 1
            dtX.Rows(cnt).Item("rowid") = cnt + 1
        Next
        Return dtX
    End Function

    ' Lists the branch's accounts and returns the chosen row's sField, or sValue when cancelled.
    ' Only the account help ("acctcode") is used by this module.
    Public Function HelpShow(ByVal sHelpType As String, ByVal sCaller As String, ByVal sValue As String,
                             ByVal sField As String, ByVal sBran As String, ByVal sExtra As String) As String
        Dim frm As New HelpList
        Using cn As New MySqlConnection(dsnCompStr)
            Dim da As New MySqlDataAdapter("select acctcode,acctdesc from glaccts" & sYearTag &
                                           " where brancode=@bran order by acctcode", cn)
            da.SelectCommand.Parameters.AddWithValue("@bran", sBran)
            da.Fill(frm.dtHelp)
        End Using
        frm.sField = sField
        frm.sRetValue = sValue
        frm.ShowDialog()
        Return frm.sRetValue
    End Function

    ' Opens form sForm of module MOD<sForm>.dll in sComponentPath for document sDoc.
    Public Sub ShowSource(ByVal sForm As String, ByVal sDoc As String, ByVal sBran As String)
        Dim asm = System.Reflection.Assembly.LoadFrom(System.IO.Path.Combine(sComponentPath, "MOD" & sForm & ".dll"))
        Dim frm As Form = Activator.CreateInstance(asm.GetType("MOD" & sForm & "." & sForm, True, True))
        sLinkDoc = sDoc
        frm.Show()
    End Sub
End Module
