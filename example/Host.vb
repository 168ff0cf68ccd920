' Stands in for the menu program that loads ADPOSTING.dll: fills its settings and opens the screen.
' The argument, else the setting ADPOSTING_DB, is the MySQL/MariaDB connection string.
Module Host
    Sub Main(ByVal args() As String)
        Dim mDll As String = GetType(ADPOSTING.ADPosting).Assembly.Location
        ADPOSTING.DLLModule.sComponentPath = IO.Path.GetDirectoryName(mDll)
        ADPOSTING.DLLModule.sMenudesc = "Post Period"
        ADPOSTING.DLLModule.sCompName = "Demo Company"
        ADPOSTING.DLLModule.sUserId = Environment.UserName
        ADPOSTING.DLLModule.sAccess = "1111"
        ADPOSTING.DBFunctions.dsnCompType = "MYSQL"
        ADPOSTING.DBFunctions.dsnCompStr = If(args.Length > 0, args(0), Environment.GetEnvironmentVariable("ADPOSTING_DB"))
        ADPOSTING.DBFunctions.sRelDTTM = "Rel. " & IO.File.GetLastWriteTime(mDll).ToString("dd/MM/yyyy HH:mm")
        Application.Run(New ADPOSTING.ADPosting)
    End Sub
End Module
