''' <summary>
''' Before Show, export only raises the no-data message box. After showing all branches as on 31 Oct
''' 2026, the test answers the save dialog by typing a temp path into its focused combo box and
''' clicking Save. The saved file must hold the company, title, date, account rows and the 75,800.00
''' total.
''' </summary>
Public Class ExportTests
    <Fact>
    Public Sub Export_SavesTheReportOrSaysThereIsNoData()
        Dim sFile = System.IO.Path.Combine(System.IO.Path.GetTempPath(), Guid.NewGuid().ToString & ".xls")
        Dim frm = OpenTb()
        Assert.Equal({"No Data Exist to Export!"}, Dialogs(Sub() frm.ExportToExcelToolStripMenuItem.PerformClick()))
        frm.calcdate.Value = New Date(2026, 10, 31)
        frm.BranAll.PerformClick()
        frm.cmdShow.PerformClick()
        Dialogs(Sub() frm.ExportToExcelToolStripMenuItem.PerformClick(),
                Sub(f)
                    f.Controls.OfType(Of ComboBox).Single(Function(c) c.Focused).Text = sFile
                    f.Controls.OfType(Of Button).Single(Function(b) b.Text = "Save").PerformClick()
                End Sub)
        Dim html = System.IO.File.ReadAllText(sFile)
        System.IO.File.Delete(sFile)
        For Each sPart In {"SAMPLE TRADERS PVT LTD", "Trial Balance", "As On dated : 31/10/2026", "Cash", "62800", "Capital", "70000", "75,800.00"}
            Assert.Contains(sPart, html)
        Next
        frm.Close()
    End Sub
End Class
