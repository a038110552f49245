' Keeps a trial use count in the current user's registry and opens the registration form once it
' passes the limit, and also turns text into CODE_128 barcode pictures inside Excel cells.
' Barcodes go through tiaoma_create for the bitmap, then tiaoma_add_pic, which writes a temporary
' jpg under My Pictures, inserts it on the active sheet and deletes the file.
Imports Microsoft.Office.Interop
Imports Microsoft.Win32
Module Module1
    Public xlapp As Excel.Application = Globals.ThisAddIn.Application
    ''' <summary>
    ''' Trial limit that the registry count is compared against.
    ''' </summary>
    Public cishu As Short = 300
    Public total_number As Short = 0
    Public Sub zhuceji()
        Try
            ' The stored count is read as 0 when the value is absent.
            total_number = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\VB and VBA Program Settings\suma", "cs", 0)
            ' With cishu at 300, counts 0 to 300 are incremented; from 301 to 399 each call shows
            ' the prompt and form without incrementing, so the prompt repeats.
            If total_number <= cishu Then '检查注册表中的累计次数，超过试用次数则弹窗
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
    ''' <summary>
    ''' CODE_128 条形码图片。文字放不进 CODE_128（如汉字、超过80个字符、空文字）时 ZXing 抛出异常，由调用处处理。
    ''' </summary>
    Public Function tiaoma_create(ByVal msg As String) As System.Drawing.Bitmap
        Dim writer As New ZXing.BarcodeWriter
        writer.Format = ZXing.BarcodeFormat.CODE_128
        writer.Options.Width = 300
        writer.Options.Height = 100
        Return writer.Write(msg)
    End Function
    ''' <summary>
    ''' 把条形码放进单元格：按图片自身的宽高比，缩放到单元格能容纳的最大尺寸并居中。
    ''' 图片名以 "条码" 开头，功能区的删除按钮按这个前缀删除。
    ''' </summary>
    Public Sub tiaoma_add_pic(ByVal pic As System.Drawing.Image, ByVal rng As Excel.Range, ByVal picname As String)
        Dim mypicture_path As String = My.Computer.FileSystem.SpecialDirectories.MyPictures & "\二维码"
        If System.IO.Directory.Exists(mypicture_path) = False Then
            System.IO.Directory.CreateDirectory(mypicture_path)
        End If
        Dim pic_file As String = mypicture_path & "\条码" & picname & ".jpg"
        pic.Save(pic_file)
        ' 例：300 x 100 的图片放进 48 x 13.5 的单元格，比例取 0.135，得 40.5 x 13.5，左右各留 3.75。
        Dim bili As Double = Math.Min(rng.Width / pic.Width, rng.Height / pic.Height)
        Dim w As Double = pic.Width * bili
        Dim h As Double = pic.Height * bili
        Dim sps As Excel.Shape = xlapp.ActiveSheet.Shapes.AddPicture(pic_file, True, True, rng.Left + (rng.Width - w) / 2, rng.Top + (rng.Height - h) / 2, w, h)
        System.IO.File.Delete(pic_file)
        sps.Name = "条码" & picname
    End Sub
End Module
