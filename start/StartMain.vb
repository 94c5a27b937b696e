' The ERP shell's part: the session of the user who opens the Trial Balance.
Public Module StartMain
    ''' <summary>
    ''' Fills the shared session globals from the application's appSettings, so it must run before
    ''' any form that reads them opens.
    ''' </summary>
    Public Sub LoadSession()
        Dim cfg = System.Configuration.ConfigurationManager.AppSettings
        dsnCompType = cfg("dsnCompType")
        dsnCompStr = cfg("dsnCompStr")
        sCompName = cfg("sCompName")
        scompnameprint = cfg("scompnameprint")
        sUserId = cfg("sUserId")
        sAccess = cfg("sAccess")
        sBranCode = cfg("sBranCode")
        sYearTag = cfg("sYearTag")
        ' Val yields 0 when the setting is missing or is not a number.
        sReportLimitDays = Val(cfg("sReportLimitDays"))
        sStartupPath = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c, "\"c)
        sComponentPath = sStartupPath
        ' Creates the parameters folder if it is absent, so files written under it later find it
        ' there.
        System.IO.Directory.CreateDirectory(System.IO.Path.Combine(sStartupPath, "parameters"))
        dtbranches = getdataseq(dsnCompType, dsnCompStr, "select brancode,brandesc from branches order by brancode")
        snoofbranches = dtbranches.Rows.Count
        mcalcdate = Today
        sMenudesc = "Trial Balance"
    End Sub

    <STAThread()>
    Public Sub Main()
        Application.EnableVisualStyles()
        LoadSession()
        Application.Run(New GLViewTb2c)
    End Sub
End Module
