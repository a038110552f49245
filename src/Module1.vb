Imports Microsoft.Office.Interop
Imports Microsoft.Win32
Module Module1
    Public xlapp As Excel.Application = Globals.ThisAddIn.Application
    Public cishu As Short = 300
    Public total_number As Short = 0
    Public Sub zhuceji()
        Try
            ' A missing value reads as 0; a stored value outside the Short range fails conversion
            ' and ends in the Catch.
            total_number = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\VB and VBA Program Settings\suma", "cs", 0)
            If total_number <= cishu Then '检查注册表中的累计次数，超过试用次数则弹窗
                ' Counting stops at cishu + 1, i.e. 301, so every later run shows the trial-ended
                ' prompt.
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\VB and VBA Program Settings\suma", "cs", total_number + 1, Microsoft.Win32.RegistryValueKind.DWord)

            ElseIf total_number > cishu And total_number < cishu + 100 Then
                MsgBox("试用次数已结束，请联系作者注册正版！", , "提示！")
                Dim f As New 速码工具.注册
                f.Show()
                f.TopMost = True
            ElseIf total_number = cishu + 200 Then
            End If

        Catch
            MsgBox("程序出错！")
        End Try
    End Sub
End Module
