' Collects image paths in a list, from a file dialog or by dragging files onto it, and decodes
' each image as a QR code with ZXing. Results go into the active sheet of the shared xlapp Excel
' session. The start cell is picked in Excel and stored as an address in TextBox1, which Button1
' needs before it runs. Button1 first checks the use count after calling zhuceji.
Imports Microsoft.Office.Interop
Imports ThoughtWorks.QRCode.Codec
Public Class 识别二维码
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Text = "识别二维码"
        Call zhuceji()
        ' The count check is skipped only when total_number equals cishu + 200. Otherwise the
        ' remainder is shown: cishu 10 with total_number 7 leaves 3, while total_number 12 gives a
        ' negative remainder and stops the run.
        If total_number <> cishu + 200 Then
            If cishu - total_number >= 0 Then
                Text = "使用次数还剩下" + CStr(cishu - total_number) + "次，请尽快注册！"
            Else
                Text = "使用次数还剩下0次，请尽快注册！"
                Exit Sub
            End If
        Else

        End If
        If TextBox1.Text = "" Then MsgBox("请选择识别结果存放区域！") : Exit Sub
        For i = 0 To ListBox1.Items.Count - 1
            Try
                ' Removing the "$" signs gives a relative address. Row i goes i rows down, with
                ' the path in the start column and the decoded text one column to the right; for
                ' example, "$B$2" with i = 2 writes B4 and C4.
                xlapp.ActiveSheet.range(Replace(TextBox1.Text, "$", "")).offset(i).value = ListBox1.Items(i)
                xlapp.ActiveSheet.range(Replace(TextBox1.Text, "$", "")).offset(i, 1).value = Qrcode_read_ZXing(ListBox1.Items(i))
            Catch
                xlapp.ActiveSheet.range(Replace(TextBox1.Text, "$", "")).offset(i).value = ListBox1.Items(i)
                xlapp.ActiveSheet.range(Replace(TextBox1.Text, "$", "")).offset(i, 1).value = "识别失败！"
            End Try

        Next
        MsgBox("识别完成！")
    End Sub
    Public Function Qrcode_read_ZXing(ByVal filename As String) As String

        Dim barImg As Bitmap
        barImg = New Bitmap(filename)
        Dim qrr As ZXing.BarcodeReader
        qrr = New ZXing.BarcodeReader()
        ' Decoded bytes are read as UTF-8.
        qrr.Options.CharacterSet = "UTF-8"
        Dim resultCode As ZXing.Result
        Try
            resultCode = qrr.Decode(barImg)
            Return resultCode.Text

        Catch
            resultCode = Nothing
            Return resultCode.Text
        Finally
            ' Disposing the bitmap frees the image file, which stays locked while the Bitmap is
            ' open.
            barImg.Dispose()
        End Try
    End Function

    Private Sub ListBox1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListBox1.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Try
                ' Paths are added as soon as a file drag enters the list.
                Dim files() As String = e.Data.GetData(DataFormats.FileDrop), i As Integer
                For i = 0 To files.Length - 1
                    ListBox1.Items.Add(files(i))
                Next
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        OpenFileDialog1.Filter = "图形文件(*.jpg;*.bmp;*.png;*.jpeg)|*.jpg;*.bmp;*.png;*.jpeg"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.Title = "请选择需要识别的二维码，支持Shift、Ctrl多选"
        OpenFileDialog1.Multiselect = True
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim xzwj() As String = OpenFileDialog1.FileNames, i As Integer
            For i = 0 To xzwj.Length - 1
                ListBox1.Items.Add(xzwj(i))
            Next
        Else

        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ListBox1.Items.Remove(ListBox1.SelectedItem)
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ListBox1.Items.Clear()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' The form is minimized while the user picks cells in Excel. Type 8 makes InputBox return
        ' a Range, and only the address of its top-left cell is kept.
        Me.WindowState = FormWindowState.Minimized
        Try
            Dim Zhifangweizhi As Excel.Range
            Zhifangweizhi = xlapp.InputBox(Prompt:="请选择结果存放的【起始单元格】", Title:="温馨提示", Type:=8)
            TextBox1.Text = Zhifangweizhi.Cells(1, 1).address
        Catch
            TextBox1.Text = ""
        End Try
        Me.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' Typing or clicking in the box opens the same cell picker as Button6.
    ''' </summary>
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        Me.WindowState = FormWindowState.Minimized
        Try
            Dim Zhifangweizhi As Excel.Range
            Zhifangweizhi = xlapp.InputBox(Prompt:="请选择结果存放的【起始单元格】", Title:="温馨提示", Type:=8)
            TextBox1.Text = Zhifangweizhi.Cells(1, 1).address
        Catch
            TextBox1.Text = ""
        End Try
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub TextBox1_MouseClick(sender As Object, e As MouseEventArgs) Handles TextBox1.MouseClick
        Me.WindowState = FormWindowState.Minimized
        Try
            Dim Zhifangweizhi As Excel.Range
            Zhifangweizhi = xlapp.InputBox(Prompt:="请选择结果存放的【起始单元格】", Title:="温馨提示", Type:=8)
            TextBox1.Text = Zhifangweizhi.Cells(1, 1).address
        Catch
            TextBox1.Text = ""
        End Try
        Me.WindowState = FormWindowState.Normal
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' Each click opens a new 拖拽效果 form kept above other windows.
        Dim a As New 拖拽效果
        a.Show()
        a.TopMost = True
    End Sub
End Class
