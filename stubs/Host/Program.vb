' Stands in for Excel, which these machines lack: a new workbook (Sheet1..Sheet3), the add-in made through its
' real class ThisAddIn and started as VSTO starts it, and one window to work in; closing it ends the add-in.
Module Program
    <STAThread>
    Sub Main()
        Dim app As New Excel.Application()
        Dim factory As New Microsoft.Office.Tools.Excel.ApplicationFactory(app)
        Dim addIn As Microsoft.Office.Tools.IEntryPoint = New 速码工具.ThisAddIn(factory, factory)
        addIn.Initialize()
        addIn.FinishInitialization()
        addIn.OnStartup()
        ' Office keeps running when an add-in's handler throws; the error goes to the terminal.
        AddHandler Application.ThreadException, Sub(sender, e) Console.Error.WriteLine(e.Exception)
        Application.Run(New ExcelWindow(app, factory.GetRibbonFactory()))
        addIn.OnShutdown()
    End Sub
End Module
