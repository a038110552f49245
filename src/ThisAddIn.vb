''' <summary>
''' On startup, sends each sheet change to Ribbon1's chufa; shutdown does nothing.
''' </summary>
Public Class ThisAddIn

    Private Sub ThisAddIn_Startup() Handles Me.Startup
        ''数据源变化时自动更新二维码
        AddHandler Application.SheetChange, AddressOf Globals.Ribbons.Ribbon1.chufa
    End Sub

    Private Sub ThisAddIn_Shutdown() Handles Me.Shutdown

    End Sub

End Class
