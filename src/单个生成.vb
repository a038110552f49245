Imports Microsoft.Office.Interop
Public Class 单个生成

    Private Sub 单个生成_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ComboBox1.SelectedIndex = 1
    End Sub

    ''' <summary>
    ''' Puts one code holding the typed text over the selected cell or area, sized to fit it, by the
    ''' ribbon's own members; its name starts with "Qrcode", so the ribbon's 删除 removes it.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If TextBox1.Text = "" Then
            MsgBox("请输入二维码内容！")
            Exit Sub
        End If

        Me.Text = "单个生成"
        zhuceji()
        If total_number = cishu + 200 Then
        Else
            If cishu - total_number >= 0 Then
                Me.Text = "使用次数还剩下" & cishu - total_number & "次，请尽快注册！"
            Else
                Me.Text = "使用次数还剩下0次，请尽快注册！"
                Exit Sub
            End If
        End If

        If TypeName(xlapp.Selection) <> "Range" Then Exit Sub
        ' ComboBox1's index 0 to 3 maps to L, M, Q, H in Qrcoderdll_create.
        Dim qrcode_pic As Bitmap = Globals.Ribbons.Ribbon1.Qrcoderdll_create(TextBox1.Text, ComboBox1.SelectedIndex, -1, 15, Color.Black, Color.White, "", 15, 5, 0)
        Globals.Ribbons.Ribbon1.export_add_pic("自适配", My.Computer.FileSystem.SpecialDirectories.MyPictures & "\", qrcode_pic, xlapp.Selection, DateDiff("s", "1970-1-1 0:0:0", Now), "Qrcode")
    End Sub
End Class
