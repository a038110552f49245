' Lets the user choose worksheets from the active workbook, a source cell range and a target cell
' range. For each chosen sheet it joins that sheet's source cell values into one string, renders
' the string as a QR code bitmap and pastes it over the target range. Sheet names move from
' ListBox1 into ListBox2 through the add, remove, clear and add-all buttons. Button3 and Button4
' store plain addresses in TextBox2 and TextBox3, and Button7 needs both of them plus a non-empty
' ListBox2. Pictures whose names start with "Qrcode" are treated as earlier output, so they are
' deleted before a new one is pasted and also by Button9.
Imports Microsoft.Office.Interop
Imports System.Drawing
Public Class 多表生成

    Private Sub 多表生成_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' ListBox1 holds every sheet name, and ListBox2 holds the subset that Button7 processes.
        For Each i In xlapp.ActiveWorkbook.Worksheets
            ListBox1.Items.Add(i.name)
        Next

        ' Index 1 maps to error-correction level M in Qrcoderdll_create, and ComboBox5's text
        ' becomes the separator passed to join_rng.
        ComboBox4.SelectedIndex = 1
        ComboBox5.SelectedIndex = 0

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        '添加>>
        Dim i, j As Integer
        '加入符合条件的SHEET
        If Trim(TextBox1.Text) <> "" Then
            For i = 0 To ListBox1.Items.Count - 1
                ' Asterisks are stripped from the filter and it is wrapped in wildcards, so typing
                ' "a*b" matches any sheet name containing "ab".
                If ListBox1.Items(i) Like "*" & Replace(TextBox1.Text, "*", "") & "*" Then
                    If ListBox2.Items.Contains(ListBox1.Items(i)) = False Then
                        ListBox2.Items.Add(ListBox1.Items(i))
                    Else
                        '判断是否已经添加过应该添加
                    End If
                Else
                    '不符合条件不加入
                End If
            Next
        Else
            '筛选条件为空不加入
        End If

        ' Explicitly selected sheets are added even when they fail the filter, and duplicates are
        ' skipped here too.
        For j = 0 To ListBox1.SelectedItems.Count - 1
            If ListBox2.Items.Contains(ListBox1.SelectedItems.Item(j)) = False Then
                ListBox2.Items.Add(ListBox1.SelectedItems.Item(j))
            Else
                '判断是否已经添加过应该添加
            End If
        Next
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        '清除<<
        For i As Integer = ListBox2.SelectedIndices.Count - 1 To 0 Step -1
            ListBox2.Items.RemoveAt(ListBox2.SelectedIndices(i))
        Next
    End Sub

    Private Sub ListBox1_Click(sender As Object, e As EventArgs) Handles ListBox1.Click
        ' Clearing the other list's selection keeps only one list with a selection at a time.
        ListBox2.SelectedIndex = -1
    End Sub

    Private Sub ListBox2_Click(sender As Object, e As EventArgs) Handles ListBox2.Click
        ListBox1.SelectedIndex = -1
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ListBox2.Items.Clear()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ListBox2.Items.Clear()
        For i As Integer = 0 To ListBox1.Items.Count - 1
            ListBox2.Items.Add(ListBox1.Items(i))
        Next
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' The form is minimized so the Excel window is reachable while the range InputBox is open.
        Me.WindowState = FormWindowState.Minimized
        Try
            ' InputBox type 8 returns a Range, and cancelling returns False, which fails the
            ' assignment and lands in Catch.
            Dim 二维码区域 As Excel.Range
            二维码区域 = xlapp.InputBox("请选择数据区域【支持Ctrl+多选区域】", "确定区域", , , , , , 8)
            二维码区域.Select()
            ' Dollar signs are removed, so "$A$1:$B$3" is stored as "A1:B3".
            TextBox2.Text = Replace(xlapp.Selection.Address, "$", "")
            xlapp.ActiveSheet.range("a1").select
        Catch
            MsgBox("请选择数据区域！")
            Me.WindowState = FormWindowState.Normal
            Exit Sub
        End Try
        Me.WindowState = FormWindowState.Normal

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Me.WindowState = FormWindowState.Minimized
        Try
            Dim 二维码存放单元格区域 As Excel.Range
            二维码存放单元格区域 = xlapp.InputBox("请选二维码存放的单元格区域", "确定区域", , , , , , 8)
            二维码存放单元格区域.Select()
            ' Only the address is kept, so Button7 applies it to every chosen sheet, not just the
            ' sheet it was picked on.
            TextBox3.Text = Replace(xlapp.Selection.address, "$", "")
        Catch
            MsgBox("请选择二维码所在单元格区域！")
            Me.WindowState = FormWindowState.Normal
            Exit Sub
        End Try
        Me.WindowState = FormWindowState.Normal

    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Dim temp_shape As Excel.Shape
        Dim qrcode As Bitmap
        Dim qr_msg As String

        Dim source_rng_add As String
        Dim target_rng_add As String


        Me.Text = "多表生成案例"

        zhuceji()
        ' When total_number equals cishu + 200 no count is shown. Otherwise the title shows cishu
        ' - total_number, and a negative result stops here before anything is generated.
        If total_number = cishu + 200 Then
        Else
            If cishu - total_number >= 0 Then
                Me.Text = "使用次数还剩下" & cishu - total_number & "次，请尽快注册！"
            Else
                Me.Text = "使用次数还剩下0次，请尽快注册！"
                Exit Sub
            End If
        End If


        '临时屏蔽屏幕刷新
        xlapp.ScreenUpdating = False
        ' Finally restores screen updating even when a validation check below exits early or a
        ' call throws.
        Try
            source_rng_add = Me.TextBox2.Text
            target_rng_add = Me.TextBox3.Text

            If source_rng_add = "" Then
                MsgBox("请选择数据区域地址！")
                Exit Sub
            End If

            If target_rng_add = "" Then
                MsgBox("请选择二维码插入单元格！")
                Exit Sub
            End If

            If ListBox2.Items.Count = 0 Then
                MsgBox("请选择需要插入二维码的Sheet")
                Exit Sub
            End If

            Dim mysheet As Excel.Worksheet
            Dim myrng As Excel.Range

            qr_msg = ""
            For j As Integer = 0 To ListBox2.Items.Count - 1
                ' Sheets are looked up by the names held in ListBox2.
                mysheet = xlapp.Worksheets(ListBox2.Items(j))

                ' Select and Paste need a visible sheet, so a hidden sheet is unhidden and left
                ' visible.
                If mysheet.Visible = Excel.XlSheetVisibility.xlSheetHidden Then
                    mysheet.Visible = Excel.XlSheetVisibility.xlSheetVisible
                End If
                ' Evaluating the same address on each sheet encodes that sheet's own values.
                qr_msg = join_rng(mysheet.Range(TextBox2.Text, ), ComboBox5.Text)
                ' Version -1 lets QRCoder pick the smallest version that fits. The call uses 15
                ' pixels per module, black on white, no logo and no quiet zone.
                qrcode = Qrcoderdll_create(qr_msg, ComboBox4.SelectedIndex, -1, 15, Color.Black, Color.White, "", 15, 5, 0)

                ' The bitmap reaches Excel through the system clipboard, replacing whatever the
                ' user had copied.
                My.Computer.Clipboard.Clear()
                My.Computer.Clipboard.SetImage(qrcode)

                myrng = mysheet.Range(TextBox3.Text, )
                mysheet.Select()
                '删除原有二维码
                For Each temp_shape In xlapp.ActiveSheet.shapes
                    If Strings.Left(temp_shape.name, 6) = "Qrcode" Then
                        temp_shape.Delete()
                    Else
                    End If
                Next
                myrng.Select()
                ' Paste lands at the selected cell and leaves the new picture selected, which is
                ' what xlapp.Selection refers to below.
                mysheet.Paste()
                With xlapp.Selection
                    .name = "Qrcode" & xlapp.ActiveSheet.name
                    ' The picture follows the cell when rows or columns are resized.
                    .Placement = Excel.XlPlacement.xlMoveAndSize
                    ' Unlocking the aspect ratio lets the picture be stretched to the exact cell
                    ' size, so a non-square target produces a non-square code.
                    .ShapeRange.LockAspectRatio = 0
                    .Top = myrng.Top
                    .Left = myrng.Left
                    .Height = myrng.Height
                    .Width = myrng.Width
                End With
                ' The bitmap is disposed only after the clipboard has been given its image.
                qrcode.Dispose()
            Next
        Finally
            xlapp.ScreenUpdating = True
        End Try
        MsgBox("完成！")

    End Sub

    ''' <summary>
    ''' Saves the image under mypicture_path &amp; "二维码\" &amp; timestam, then inserts it over rng.
    ''' For $A$1:$B$2 the file is "Qrcode-A1B2.jpg" and the shape is named "QrcodeA1:B2".
    ''' mypicture_path is concatenated as is, so it needs a trailing separator.
    ''' </summary>
    Sub export_add_pic(ByVal mypicture_path As String, ByVal qrcode_pic As Image, ByVal rng As Excel.Range, ByVal timestam As String)
        '导出并添加图片
        Dim temp_name, temp_name2 As String
        Dim tmp_shape As Excel.Shape

        If System.IO.Directory.Exists(mypicture_path & "二维码") Then
        Else
            System.IO.Directory.CreateDirectory(mypicture_path & "二维码")
        End If
        ' CreateDirectory also creates any missing parent and does nothing if the folder already
        ' exists.
        System.IO.Directory.CreateDirectory(mypicture_path & "二维码\" & timestam)

        temp_name = mypicture_path & "二维码\" & timestam & "\" &
                                        "Qrcode-" & Replace(Replace(rng.Address(,), ":", ""), "$", "") & ".jpg"

        qrcode_pic.Save(temp_name)

        temp_name2 = "Qrcode" & Replace(rng.Address(,), "$", "")

        tmp_shape = xlapp.ActiveSheet.Shapes.AddPicture(temp_name, True, True, rng.Left, rng.Top, rng.Width, rng.Height)
        tmp_shape.Name = temp_name2
    End Sub

    Public Function Qrcoderdll_create(ByVal msg As String, ByVal corect_level_index As Int16, ByVal version As Int16, ByVal pixel As Int16,
                                      ByVal forecolor As Color, ByVal backcolor As Color, ByVal icon_path As String, ByVal icon_size As Int16,
                                      ByVal icon_border As Int16, ByVal white_edge As Boolean) As Bitmap

        Dim generator As New QRCoder.QRCodeGenerator()
        Dim data As QRCoder.QRCodeData = Nothing
        '调用外部Dll生成二维码
        Select Case corect_level_index
            Case 0
                data = generator.CreateQrCode(msg, QRCoder.QRCodeGenerator.ECCLevel.L, True, True, QRCoder.QRCodeGenerator.EciMode.Utf8, version)
            Case 1
                data = generator.CreateQrCode(msg, QRCoder.QRCodeGenerator.ECCLevel.M, True, True, QRCoder.QRCodeGenerator.EciMode.Utf8, version)
            Case 2
                data = generator.CreateQrCode(msg, QRCoder.QRCodeGenerator.ECCLevel.Q, True, True, QRCoder.QRCodeGenerator.EciMode.Utf8, version)
            Case 3
                data = generator.CreateQrCode(msg, QRCoder.QRCodeGenerator.ECCLevel.H, True, True, QRCoder.QRCodeGenerator.EciMode.Utf8, version)
        End Select

        Dim qrCode As New QRCoder.QRCode(data)

        ' A non-empty path embeds the image file as a centred logo, sized by icon_size and
        ' bordered by icon_border.
        If icon_path <> "" Then
            Dim logo As New Bitmap(icon_path)
            Return qrCode.GetGraphic(pixel, forecolor, backcolor, logo, icon_size, icon_border, white_edge)
        Else
            Return qrCode.GetGraphic(pixel, forecolor, backcolor, white_edge)
        End If
    End Function

    Function join_rng(ByVal rng As Excel.Range, ByVal split_str As String) As String
        Dim temp As String = ""
        Dim temp_re As String = ""
        ' The separator is prepended only before a non-blank cell. Cells "a", "" and "b" with ","
        ' give ",a,b", and removing the first character yields "a,b".
        For Each cell In rng
            temp = temp & IIf(Len(Trim(cell.Value)) = 0, "", split_str) & cell.Value
        Next
        Try

            ' If every cell is blank, temp is empty, Len - 1 is -1, Strings.Right throws, and
            ' Catch returns "".
            temp_re = Strings.Right(temp, Len(temp) - 1)
        Catch
            temp_re = ""
        End Try
        Return temp_re
    End Function


    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        '临时屏蔽屏幕刷新
        xlapp.ScreenUpdating = False

        ' Each sheet is selected so that ActiveSheet refers to it while its "Qrcode" shapes are
        ' deleted.
        For Each temp_sheet As Excel.Worksheet In xlapp.Worksheets
            temp_sheet.Select()
            '删除原有二维码
            For Each temp1 In xlapp.ActiveSheet.shapes
                If Strings.Left(temp1.Name, 6) = "Qrcode" Then
                    temp1.delete()
                Else
                End If
            Next
        Next

        xlapp.ScreenUpdating = True
        MsgBox("完成！")

    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        '查看演示
        Dim mysample_form = New Form8
        mysample_form.Show()
        ' TopMost is set after Show so the demo stays above Excel.
        mysample_form.TopMost = True

    End Sub
End Class
