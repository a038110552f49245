' Turns a selected Excel range into QR code pictures, one per row, and places each picture beside
' its row on the active sheet. The form's button handler checks the remaining-use counter and the
' selection, then walks the rows. For each row, join_rng builds the text, Create_qrcode renders it
' and export_add_pic saves it as a file and inserts it. Create_qrcode relies on ResizeImage for
' the optional centred logo and on RedrawQrImg for the optional white border. The form's check
' boxes switch the logo and border inputs on and off.
Imports ThoughtWorks.QRCode
Imports System.Drawing.Drawing2D
Imports System.IO
Imports Microsoft.Office.Interop.Excel
Imports DotNetBarcode
Imports QRCoder
Public Class 批量生成

    <Obsolete>
    Public Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        '检测 注册
        Me.Text = "批量生成二维码"
        zhuceji()

        ' Equality with cishu + 200 marks a registered copy and skips the limit. Otherwise the
        ' remainder is cishu - total_number: for example 50 - 30 shows 20 uses left, while 50 - 51
        ' is negative and stops here.
        If total_number = cishu + 200 Then
            '注册好的用户直接使用
        Else
            If cishu - total_number >= 0 Then
                Me.Text = "使用次数还剩下" & cishu - total_number & "次，请尽快注册！"
            Else
                Me.Text = "使用次数还剩下0次，请尽快注册！"
                Exit Sub
            End If
        End If

        '开始操作EXCEL数据

        Dim rr, cc
        Dim rng As Range
        ' Anything other than a cell range selected, such as a shape, ends the run silently.
        If TypeName(xlapp.Selection) <> "Range" Then Exit Sub
        If xlapp.WorksheetFunction.CountA(xlapp.Selection) = 0 Then
            MsgBox("请选择有数据的区域", MsgBoxStyle.OkOnly, "提示！")
            Exit Sub
        End If
        Dim mypicture_path As String = My.Computer.FileSystem.SpecialDirectories.MyPictures & "\" '我的图片 所在目录
        If CheckBox1.Checked = True And TextBox1.Text = "" Then MsgBox("请选择logo图片！") : Exit Sub
        ' Screen refresh stays off for the whole loop, and the Finally block turns it back on even
        ' if a row throws.
        xlapp.ScreenUpdating = False '关闭屏幕刷新 
        Dim biaoti As Boolean
        Dim fenge As String
        Dim qrcode_pic As Image '二维码
        ' Seconds elapsed since 1970-1-1 by the local clock name this run's subfolder, so each
        ' batch lands in its own folder.
        Dim thisnowtime As Long = DateDiff("s", "1970-1-1 0:0:0", Now)
        ' Limiting the selection to the used range keeps whole-column selections from walking
        ' empty rows.
        rng = xlapp.Intersect(xlapp.Selection, xlapp.ActiveSheet.UsedRange)
        Dim rng_cols As Short = rng.Columns.Count
        biaoti = CheckBox2.Checked
        ' Border width in pixels comes from ComboBox3 only when CheckBox3 is ticked; 0 tells
        ' Create_qrcode to add no border.
        Dim biankuang As Short = IIf(CheckBox3.Checked = True, ComboBox3.Text, 0)

        Dim myq As Integer = 0
        Dim msgbox_result As MsgBoxResult
        Try
            For xr = rng.Row To rng.Row + rng.Rows.Count - 1
                ' The counter advances on every row, including skipped ones, so file numbers
                ' follow the row's position in the selection.
                myq = myq + 1
                rr = xlapp.ActiveSheet.cells(xr, rng.Column)
                ' Each pass covers one row, spanning every selected column from the first.
                cc = rr.resize(1, rng_cols)
                fenge = join_rng(cc, ComboBox5.Text, biaoti) '多单元格数据组合
                ' An empty result skips the row; for example, a single empty cell with "|" joins
                ' to "|", and trimming one character leaves "".
                If fenge <> "" Then
                    ' Byte mode, scale 4, version 0 and UTF-8 are fixed; ComboBox4's index 0 to 3
                    ' picks error correction L, M, Q or H.
                    qrcode_pic = Create_qrcode(fenge, "Byte", 4, 0, ComboBox4.SelectedIndex, mypicture_path, "UTF8", IIf(CheckBox1.Checked, TextBox1.Text, ""), biankuang)
                    ' The cell passed is the row's last selected column; its value names the file
                    ' and the picture is placed relative to it.
                    export_add_pic(myq, mypicture_path, qrcode_pic, xlapp.ActiveSheet.cells(xr, rng.Column + rng.Columns.Count - 1), thisnowtime)
                    qrcode_pic.Dispose()
                End If

            Next
        Finally
            xlapp.ScreenUpdating = True
        End Try


        msgbox_result = MsgBox("所有二维码保存在以下路径" & vbCrLf & mypicture_path & "二维码" & vbCrLf & "打开查看吗？", MsgBoxStyle.YesNo)
        If msgbox_result = MsgBoxResult.Yes Then
            ' Explorer opens the subfolder named by this run's time stamp.
            Dim shellstr As String = "explorer " & mypicture_path & "二维码" & "\" & thisnowtime
            Shell(shellstr, AppWinStyle.NormalFocus)
        End If
    End Sub
    Public Sub export_add_pic(ByVal rr As Integer, ByVal mypicture_path As String, ByVal qrcode_pic As Image, ByVal rng As Range, ByVal timestam As String)
        '新建1个图片文件目录 
        If System.IO.Directory.Exists(mypicture_path & "二维码") = False Then
            System.IO.Directory.CreateDirectory(mypicture_path & "二维码")
        End If
        ' CreateDirectory also makes missing parent folders and does nothing if the folder already
        ' exists.
        System.IO.Directory.CreateDirectory(mypicture_path & "二维码\" & timestam)
        '保存二维码
        Dim qrPic_file As String = Format(rr, "000") & "_" & rng.Value & ".jpg"
        ' Characters Windows forbids in file names become underscores, so cell text such as "a/b"
        ' still saves.
        For Each invalid_ch As Char In Path.GetInvalidFileNameChars()
            qrPic_file = qrPic_file.Replace(invalid_ch, "_"c)
        Next
        Dim qrPic_name As String = mypicture_path & "二维码\" & timestam & "\" & qrPic_file
        qrcode_pic.Save(qrPic_name)
        '把二维码插入表格
        xlapp.ActiveSheet.rows(rng.Row).RowHeight = ComboBox2.Text
        ' For example, a height of 60 gives a width of 60 / 6.09564182, about 9.84.
        xlapp.ActiveSheet.columns(rng.Offset(, ComboBox1.Text).Column).ColumnWidth = ComboBox2.Text / 6.09564182

        ' The picture is sized to the target cell; the halved start position is overwritten just
        ' below by the cell's exact Left and Top.
        Dim new_pic As Shape = xlapp.ActiveSheet.Shapes.AddPicture(qrPic_name, True, True, rng.Offset(, ComboBox1.Text).Left / 2, rng.Offset(, ComboBox1.Text).Top / 2, rng.Offset(, ComboBox1.Text).Width, rng.Offset(, ComboBox1.Text).Height)
        ' Dollar signs are stripped from the address, so cell $C$5 gives the shape name
        ' "QrcodeC5".
        new_pic.Name = "Qrcode" & Replace(rng.Address, "$", "")
        new_pic.Left = rng.Offset(, ComboBox1.Text).Left
        new_pic.Top = rng.Offset(, ComboBox1.Text).Top
    End Sub
    Public Sub 批量生成_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Default choices at load time: the first offset, the fourth height, the first
        ' error-correction level and the first separator. The logo and border inputs start off.
        ComboBox1.SelectedIndex = 0
        ComboBox2.SelectedIndex = 3
        ComboBox4.SelectedIndex = 0
        ComboBox5.SelectedIndex = 0
        CheckBox1.Checked = False
        CheckBox3.Checked = False
        TextBox1.Enabled = False
        Button3.Enabled = False
        ComboBox3.Enabled = False
        Label11.Enabled = False
    End Sub
    ''' <summary>
    ''' An unrecognised mode string leaves the encoder's default mode; an unrecognised EncodeType
    ''' leaves img as Nothing.
    ''' </summary>
    Public Function Create_qrcode(ByVal QRString As String, ByVal QRCodeEncodeMode As String, ByVal QRCodeScale As Short, ByVal QRCodeVersion As Short, ByVal QRCodeErrorCorrect As Integer, ByVal FilePath As String, ByVal EncodeType As String, ByVal pic_filename As String, ByVal picblank As Short) As Image
        Dim qrCodeEncoder As New Codec.QRCodeEncoder()
        qrCodeEncoder.QRCodeScale = QRCodeScale
        qrCodeEncoder.QRCodeVersion = QRCodeVersion
        Select Case QRCodeEncodeMode
            Case "Byte"
                qrCodeEncoder.QRCodeEncodeMode = Codec.QRCodeEncoder.ENCODE_MODE.BYTE
            Case "AlphaNumeric"
                qrCodeEncoder.QRCodeEncodeMode = Codec.QRCodeEncoder.ENCODE_MODE.ALPHA_NUMERIC
            Case "Numeric"
                qrCodeEncoder.QRCodeEncodeMode = Codec.QRCodeEncoder.ENCODE_MODE.NUMERIC
        End Select
        Select Case QRCodeErrorCorrect
            Case 0
                qrCodeEncoder.QRCodeErrorCorrect = Codec.QRCodeEncoder.ERROR_CORRECTION.L
            Case 1
                qrCodeEncoder.QRCodeErrorCorrect = Codec.QRCodeEncoder.ERROR_CORRECTION.M
            Case 2
                qrCodeEncoder.QRCodeErrorCorrect = Codec.QRCodeEncoder.ERROR_CORRECTION.Q
            Case 3
                qrCodeEncoder.QRCodeErrorCorrect = Codec.QRCodeEncoder.ERROR_CORRECTION.H
        End Select
        Dim img As Image = Nothing
        Select Case EncodeType
            Case "UTF8"
                img = qrCodeEncoder.Encode(QRString, System.Text.Encoding.UTF8)
            Case "Unicode"
                img = qrCodeEncoder.Encode(QRString, System.Text.Encoding.Unicode)
            Case "ASCII"
                img = qrCodeEncoder.Encode(QRString, System.Text.Encoding.ASCII)
        End Select


        If pic_filename <> "" Then
            Dim Pic As Image = Image.FromFile(pic_filename)
            ' The logo is capped at a quarter of the code's size and at its own size. For a
            ' 132-pixel code and a 500-pixel logo, Int(132 / 4) gives 33.
            Dim QrLogoImgWidth As Integer = Math.Min(Int(img.Width / 4), Pic.Width)
            Dim QRLogoImgHeight As Integer = Math.Min(Int(img.Height / 4), Pic.Height)
            ' Centring offset: (132 - 33) / 2 = 49.5, which the assignment to Integer rounds to
            ' even, giving 50.
            Dim Qrlogoleft As Integer = ((img.Width - QrLogoImgWidth) / 2)
            Dim Qrlogotop As Integer = ((img.Height - QRLogoImgHeight) / 2)
            Dim QrLogoImg As Image = ResizeImage(Pic, QrLogoImgWidth, QRLogoImgHeight)

            Dim g As Graphics = Graphics.FromImage(img)
            g.DrawImage(img, 0, 0, img.Width, img.Height)
            g.DrawImage(QrLogoImg, Qrlogoleft, Qrlogotop, QrLogoImgWidth, QRLogoImgHeight)
            g.Dispose()
            QrLogoImg.Dispose()
            Pic.Dispose()
        End If
        ' The border is added after the logo, so the logo stays centred in the padded image.
        If picblank <> 0 Then
            img = RedrawQrImg(img, picblank)
        End If
        Return img

    End Function
    ''' <summary>
    ''' Uses fixed settings: black on white, byte mode, level M, scale 4 and version 7. It adds a
    ''' 5-pixel white margin on every side and returns Nothing if any step throws.
    ''' </summary>
    Public Function GetQRCodeBmp(ByVal str As String) As System.Drawing.Bitmap
        Try
            Dim qrCodeEncoder As New Codec.QRCodeEncoder()
            qrCodeEncoder.QRCodeBackgroundColor = Color.White
            qrCodeEncoder.QRCodeForegroundColor = Color.Black
            qrCodeEncoder.QRCodeEncodeMode = Codec.QRCodeEncoder.ENCODE_MODE.BYTE
            qrCodeEncoder.QRCodeErrorCorrect = Codec.QRCodeEncoder.ERROR_CORRECTION.M
            qrCodeEncoder.QRCodeScale = 4
            qrCodeEncoder.QRCodeVersion = 7
            Dim img As Bitmap = qrCodeEncoder.Encode(str)
            Dim bigImg As Bitmap = New Bitmap(img.Width + 10, img.Height + 10)
            Dim g As Graphics = Graphics.FromImage(bigImg)
            g.Clear(Color.White)
            g.DrawRectangle(New Pen(Color.White), New System.Drawing.Rectangle(5, 5, bigImg.Width, bigImg.Height))
            g.DrawImage(img, New PointF(5, 5))
            Return bigImg
        Catch
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' The canvas grows by blank_width on each side and is cleared to white, then the code is drawn
    ''' at that offset; a 132-pixel code with blank_width 4 becomes 140 pixels.
    ''' </summary>
    Public Function RedrawQrImg(ByVal QrImg As Bitmap, ByVal blank_width As Short) As Bitmap
        Dim bigImg As Bitmap = New Bitmap(QrImg.Width + blank_width * 2, QrImg.Height + blank_width * 2)
        Dim g As Graphics = Graphics.FromImage(bigImg)
        g.Clear(Color.White)
        g.DrawRectangle(New Pen(Color.White), New System.Drawing.Rectangle(blank_width, blank_width, bigImg.Width, bigImg.Height))
        g.DrawImage(QrImg, New PointF(blank_width, blank_width))
        g.Dispose()
        Return bigImg
    End Function
    ''' <summary>
    ''' The ECC index 0 to 3 maps to L, M, Q or H, with the text forced to UTF-8 under a UTF-8 ECI
    ''' header. An index outside 0 to 3 leaves data as Nothing.
    ''' </summary>
    Public Function Qrcoderdll_create(ByVal msg As String, ByVal corect_level_index As Short, ByVal version As Short, ByVal pixel As Short, ByVal forecolor As Color, ByVal backcolor As Color, ByVal icon_path As String, ByVal icon_size As Short, ByVal icon_border As Short, ByVal white_edge As Boolean) As Bitmap
        ' 参数:
        'forecolor:前景颜色
        'backcolor: 背景颜色
        'version：二维码大小
        'icon_path：中间图片
        'icon_size：图片显示大小，标准范围（二维码大小/5）左右
        'icon_border:图片边框大小
        'white_edge是否显示空白边
        Dim qrcode1 As New QRCodeGenerator
        Dim data As QRCodeData = Nothing
        Select Case corect_level_index
            Case 0
                data = qrcode1.CreateQrCode(msg, QRCodeGenerator.ECCLevel.L, True, True, QRCodeGenerator.EciMode.Utf8, version)
            Case 1
                data = qrcode1.CreateQrCode(msg, QRCodeGenerator.ECCLevel.M, True, True, QRCodeGenerator.EciMode.Utf8, version)
            Case 2
                data = qrcode1.CreateQrCode(msg, QRCodeGenerator.ECCLevel.Q, True, True, QRCodeGenerator.EciMode.Utf8, version)
            Case 3
                data = qrcode1.CreateQrCode(msg, QRCodeGenerator.ECCLevel.H, True, True, QRCodeGenerator.EciMode.Utf8, version)
        End Select
        Dim code As New QRCode(data)
        Dim qr As Bitmap
        ' A non-empty icon_path loads the file and uses the GetGraphic overload that centres it at
        ' icon_size with icon_border.
        If icon_path <> "" Then
            Dim i As New Bitmap(icon_path)
            qr = code.GetGraphic(pixel, forecolor, backcolor, i, icon_size, icon_border, white_edge)
        Else
            qr = code.GetGraphic(pixel, forecolor, backcolor, white_edge)
        End If
        Return qr

    End Function
    ''' <summary>
    ''' Takes repeated remainders by 16, spells 10 to 15 as A to F and prepends each digit. For
    ''' example, 255 gives F, then F, so "FF"; zero or a negative value returns "".
    ''' </summary>
    Public Function DEC_to_HEX(ByVal Dec As Long) As String
        Dim temStr As String
        DEC_to_HEX = ""
        Do While Dec > 0
            temStr = Dec Mod 16
            Select Case temStr
                Case "10"
                    temStr = "A"
                Case "11"
                    temStr = "B"
                Case "12"
                    temStr = "C"
                Case "13"
                    temStr = "D"
                Case "14"
                    temStr = "E"
                Case "15"
                    temStr = "F"
            End Select
            DEC_to_HEX = temStr + DEC_to_HEX
            Dec = Dec \ 16
        Loop

    End Function
    ''' <summary>
    ''' After spaces are removed and letters upper-cased, characters are read from the right, each
    ''' adding digit × 16^(position - 1). "1A" gives 10 + 16 = 26. A character that is not hex adds
    ''' nothing but still takes up a position.
    ''' </summary>
    Public Function HEX_to_DEC(ByVal Hex As String) As Long
        Dim i As Long
        Hex = Replace(Hex, " ", "")
        Hex = UCase(Hex)
        For i = 1 To Len(Hex)
            Select Case Mid(Hex, Len(Hex) - i + 1, 1)
                Case "0"
                    HEX_to_DEC = HEX_to_DEC + 16 ^ (i - 1) * 0
                Case "1"
                    HEX_to_DEC = HEX_to_DEC + 16 ^ (i - 1) * 1
                Case "2"
                    HEX_to_DEC = HEX_to_DEC + 16 ^ (i - 1) * 2
                Case "3"
                    HEX_to_DEC = HEX_to_DEC + 16 ^ (i - 1) * 3
                Case "4"
                    HEX_to_DEC = HEX_to_DEC + 16 ^ (i - 1) * 4
                Case "5"
                    HEX_to_DEC = HEX_to_DEC + 16 ^ (i - 1) * 5
                Case "6"
                    HEX_to_DEC = HEX_to_DEC + 16 ^ (i - 1) * 6
                Case "7"
                    HEX_to_DEC = HEX_to_DEC + 16 ^ (i - 1) * 7
                Case "8"
                    HEX_to_DEC = HEX_to_DEC + 16 ^ (i - 1) * 8
                Case "9"
                    HEX_to_DEC = HEX_to_DEC + 16 ^ (i - 1) * 9
                Case "A"
                    HEX_to_DEC = HEX_to_DEC + 16 ^ (i - 1) * 10
                Case "B"
                    HEX_to_DEC = HEX_to_DEC + 16 ^ (i - 1) * 11
                Case "C"
                    HEX_to_DEC = HEX_to_DEC + 16 ^ (i - 1) * 12
                Case "D"
                    HEX_to_DEC = HEX_to_DEC + 16 ^ (i - 1) * 13
                Case "E"
                    HEX_to_DEC = HEX_to_DEC + 16 ^ (i - 1) * 14
                Case "F"
                    HEX_to_DEC = HEX_to_DEC + 16 ^ (i - 1) * 15
            End Select
        Next
    End Function
    ''' <summary>
    ''' Every value is preceded by the separator, and the separator is then dropped from the start,
    ''' e.g. "|" with A, B gives "|A|B", then "A|B"; for 换行符 both characters of vbCrLf go.
    ''' </summary>
    Public Function join_rng(ByVal rng As Range, ByVal split_str As String, ByVal biaoti As Boolean) As String
        Dim join_str As String = ""
        Dim myfenge As String = ""
        Dim joinrng As Range
        ' The separator names 换行符 and 空格 stand for a line break and a space; any other text is
        ' used literally.
        If split_str = "换行符" Then
            For Each rc In rng
                If biaoti = True Then
                    ' With headers on, each part becomes "header:value", taking the header from
                    ' the selection's top row in the same column. That top row itself therefore
                    ' yields "header:header".
                    joinrng = xlapp.ActiveSheet.cells(xlapp.Selection.row, rc.column) '取第一行的标题
                    join_str = join_str & vbCrLf & joinrng.Value & ":" & rc.Value
                Else
                    join_str = join_str & vbCrLf & rc.Value
                End If

            Next
        ElseIf split_str = "空格" Then
            For Each rc In rng
                If biaoti = True Then
                    joinrng = xlapp.ActiveSheet.cells(xlapp.Selection.row, rc.column) '取第一行的标题
                    join_str = join_str & " " & joinrng.Value & ":" & rc.Value
                Else
                    join_str = join_str & " " & rc.Value
                End If
            Next
        Else
            For Each rc In rng
                If biaoti = True Then
                    joinrng = xlapp.ActiveSheet.cells(xlapp.Selection.row, rc.column) '取第一行的标题
                    join_str = join_str & split_str & joinrng.Value & ":" & rc.Value
                Else
                    join_str = join_str & split_str & rc.Value
                End If
            Next
        End If
        ' An empty join makes the length negative, Right throws, and an empty string is returned, so
        ' the caller skips the row.
        Try
            myfenge = Microsoft.VisualBasic.Right(join_str, Len(join_str) - IIf(split_str = "换行符", 2, 1))
        Catch
            myfenge = ""
        End Try
        Return myfenge

    End Function
    ''' <summary>
    ''' The whole source is scaled with high-quality bicubic sampling onto a new bitmap of exactly
    ''' newW by newH.
    ''' </summary>
    Public Function ResizeImage(ByVal bmp As Image, ByVal newW As Integer, ByVal newH As Integer) As Image
        Dim b As Image = New Bitmap(newW, newH)
        Dim g As Graphics = Graphics.FromImage(b)
        g.InterpolationMode = InterpolationMode.HighQualityBicubic
        g.DrawImage(bmp, New System.Drawing.Rectangle(0, 0, newW, newH), New System.Drawing.Rectangle(0, 0, bmp.Width, bmp.Height), GraphicsUnit.Pixel)
        g.Dispose()
        Return b
    End Function

    ''' <summary>
    ''' The logo path box and its browse button are usable only while the logo option is ticked.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            TextBox1.Enabled = True
            Button3.Enabled = True
        Else
            TextBox1.Enabled = False
            Button3.Enabled = False
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        OpenFileDialog1.Filter = "图形文件(*.jpg;*.bmp;*.png)|*.jpg;*.bmp;*.png"
        OpenFileDialog1.FilterIndex = 1
        OpenFileDialog1.Multiselect = False
        ' Cancelling clears the path, so a later run with the logo option ticked stops and asks
        ' for a logo.
        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            TextBox1.Text = OpenFileDialog1.FileName
        Else
            TextBox1.Text = ""
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' A new demonstration form opens on each click and stays on top of other windows.
        Dim mysample_form As New 批量生成演示
        mysample_form.Show()
        mysample_form.TopMost = True
    End Sub

    Private Sub CheckBox3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox3.CheckedChanged
        If CheckBox3.Checked = True Then
            Label11.Enabled = True
            ComboBox3.Enabled = True
            ' Ticking the border option resets the width choice to its first item.
            ComboBox3.SelectedIndex = 0
        Else
            Label11.Enabled = False
            ComboBox3.Enabled = False
        End If


    End Sub


End Class
