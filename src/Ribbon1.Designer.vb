<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ribbon1
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyClass.New()

        '必需用于 Windows.Forms 类组合设计器的支持
        If (container IsNot Nothing) Then
            container.Add(Me)
        End If

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New(Globals.Factory.GetRibbonFactory())

        '此调用是 Windows.Forms 类组合设计器所必需的。
        InitializeComponent()

    End Sub

    'Ribbon 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows.Forms 类组合设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows.Forms 类组合设计器所必需的
    '可以使用 Windows.Forms 类组合设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim RibbonDropDownItemImpl1 As Microsoft.Office.Tools.Ribbon.RibbonDropDownItem = Me.Factory.CreateRibbonDropDownItem()
        Dim RibbonDropDownItemImpl2 As Microsoft.Office.Tools.Ribbon.RibbonDropDownItem = Me.Factory.CreateRibbonDropDownItem()
        Dim RibbonDropDownItemImpl3 As Microsoft.Office.Tools.Ribbon.RibbonDropDownItem = Me.Factory.CreateRibbonDropDownItem()
        Dim RibbonDropDownItemImpl4 As Microsoft.Office.Tools.Ribbon.RibbonDropDownItem = Me.Factory.CreateRibbonDropDownItem()
        Dim RibbonDropDownItemImpl5 As Microsoft.Office.Tools.Ribbon.RibbonDropDownItem = Me.Factory.CreateRibbonDropDownItem()
        Dim RibbonDropDownItemImpl6 As Microsoft.Office.Tools.Ribbon.RibbonDropDownItem = Me.Factory.CreateRibbonDropDownItem()
        Dim RibbonDropDownItemImpl7 As Microsoft.Office.Tools.Ribbon.RibbonDropDownItem = Me.Factory.CreateRibbonDropDownItem()
        Dim RibbonDropDownItemImpl8 As Microsoft.Office.Tools.Ribbon.RibbonDropDownItem = Me.Factory.CreateRibbonDropDownItem()
        Dim RibbonDropDownItemImpl9 As Microsoft.Office.Tools.Ribbon.RibbonDropDownItem = Me.Factory.CreateRibbonDropDownItem()
        Dim RibbonDropDownItemImpl10 As Microsoft.Office.Tools.Ribbon.RibbonDropDownItem = Me.Factory.CreateRibbonDropDownItem()
        Dim RibbonDropDownItemImpl11 As Microsoft.Office.Tools.Ribbon.RibbonDropDownItem = Me.Factory.CreateRibbonDropDownItem()
        Dim RibbonDropDownItemImpl12 As Microsoft.Office.Tools.Ribbon.RibbonDropDownItem = Me.Factory.CreateRibbonDropDownItem()
        Dim RibbonDropDownItemImpl13 As Microsoft.Office.Tools.Ribbon.RibbonDropDownItem = Me.Factory.CreateRibbonDropDownItem()
        Dim RibbonDropDownItemImpl14 As Microsoft.Office.Tools.Ribbon.RibbonDropDownItem = Me.Factory.CreateRibbonDropDownItem()
        Dim RibbonDropDownItemImpl15 As Microsoft.Office.Tools.Ribbon.RibbonDropDownItem = Me.Factory.CreateRibbonDropDownItem()
        Dim RibbonDropDownItemImpl16 As Microsoft.Office.Tools.Ribbon.RibbonDropDownItem = Me.Factory.CreateRibbonDropDownItem()
        Dim RibbonDropDownItemImpl17 As Microsoft.Office.Tools.Ribbon.RibbonDropDownItem = Me.Factory.CreateRibbonDropDownItem()
        Dim RibbonDropDownItemImpl18 As Microsoft.Office.Tools.Ribbon.RibbonDropDownItem = Me.Factory.CreateRibbonDropDownItem()
        Dim RibbonDropDownItemImpl19 As Microsoft.Office.Tools.Ribbon.RibbonDropDownItem = Me.Factory.CreateRibbonDropDownItem()
        Dim RibbonDropDownItemImpl20 As Microsoft.Office.Tools.Ribbon.RibbonDropDownItem = Me.Factory.CreateRibbonDropDownItem()
        Dim RibbonDropDownItemImpl21 As Microsoft.Office.Tools.Ribbon.RibbonDropDownItem = Me.Factory.CreateRibbonDropDownItem()
        Me.Tab1 = Me.Factory.CreateRibbonTab()
        Me.Group1 = Me.Factory.CreateRibbonGroup()
        Me.Button1 = Me.Factory.CreateRibbonButton()
        Me.Button2 = Me.Factory.CreateRibbonButton()
        Me.Button6 = Me.Factory.CreateRibbonButton()
        Me.Button5 = Me.Factory.CreateRibbonButton()
        Me.Group4 = Me.Factory.CreateRibbonGroup()
        Me.Button7 = Me.Factory.CreateRibbonButton()
        Me.Separator1 = Me.Factory.CreateRibbonSeparator()
        Me.Button9 = Me.Factory.CreateRibbonButton()
        Me.Button8 = Me.Factory.CreateRibbonButton()
        Me.Group3 = Me.Factory.CreateRibbonGroup()
        Me.CheckBox1 = Me.Factory.CreateRibbonCheckBox()
        Me.EditBox1 = Me.Factory.CreateRibbonEditBox()
        Me.EditBox2 = Me.Factory.CreateRibbonEditBox()
        Me.Separator2 = Me.Factory.CreateRibbonSeparator()
        Me.CheckBox2 = Me.Factory.CreateRibbonCheckBox()
        Me.EditBox3 = Me.Factory.CreateRibbonEditBox()
        Me.EditBox4 = Me.Factory.CreateRibbonEditBox()
        Me.Separator4 = Me.Factory.CreateRibbonSeparator()
        Me.DropDown1 = Me.Factory.CreateRibbonDropDown()
        Me.DropDown2 = Me.Factory.CreateRibbonDropDown()
        Me.DropDown3 = Me.Factory.CreateRibbonDropDown()
        Me.Group5 = Me.Factory.CreateRibbonGroup()
        Me.CheckBox4 = Me.Factory.CreateRibbonCheckBox()
        Me.EditBox7 = Me.Factory.CreateRibbonEditBox()
        Me.EditBox8 = Me.Factory.CreateRibbonEditBox()
        Me.Separator5 = Me.Factory.CreateRibbonSeparator()
        Me.Button4 = Me.Factory.CreateRibbonButton()
        Me.Group2 = Me.Factory.CreateRibbonGroup()
        Me.Button3 = Me.Factory.CreateRibbonButton()
        Me.Tab1.SuspendLayout()
        Me.Group1.SuspendLayout()
        Me.Group4.SuspendLayout()
        Me.Group3.SuspendLayout()
        Me.Group5.SuspendLayout()
        Me.Group2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Tab1
        '
        Me.Tab1.Groups.Add(Me.Group1)
        Me.Tab1.Groups.Add(Me.Group4)
        Me.Tab1.Groups.Add(Me.Group3)
        Me.Tab1.Groups.Add(Me.Group5)
        Me.Tab1.Groups.Add(Me.Group2)
        Me.Tab1.Label = "速码工具3.0"
        Me.Tab1.Name = "Tab1"
        '
        'Group1
        '
        Me.Group1.Items.Add(Me.Button1)
        Me.Group1.Items.Add(Me.Button2)
        Me.Group1.Items.Add(Me.Button6)
        Me.Group1.Items.Add(Me.Button5)
        Me.Group1.Label = "二维码"
        Me.Group1.Name = "Group1"
        '
        'Button1
        '
        Me.Button1.ControlSize = Microsoft.Office.Core.RibbonControlSize.RibbonControlSizeLarge
        Me.Button1.Image = My.Resources.Resources.二维码__13_
        Me.Button1.Label = "单个生成"
        Me.Button1.Name = "Button1"
        Me.Button1.ShowImage = True
        '
        'Button2
        '
        Me.Button2.ControlSize = Microsoft.Office.Core.RibbonControlSize.RibbonControlSizeLarge
        Me.Button2.Image = My.Resources.Resources.二维码__12_
        Me.Button2.Label = "批量生成"
        Me.Button2.Name = "Button2"
        Me.Button2.ShowImage = True
        '
        'Button6
        '
        Me.Button6.ControlSize = Microsoft.Office.Core.RibbonControlSize.RibbonControlSizeLarge
        Me.Button6.Image = My.Resources.Resources.扫二维码
        Me.Button6.Label = "批量识别"
        Me.Button6.Name = "Button6"
        Me.Button6.ShowImage = True
        '
        'Button5
        '
        Me.Button5.ControlSize = Microsoft.Office.Core.RibbonControlSize.RibbonControlSizeLarge
        Me.Button5.Image = My.Resources.Resources.删_除
        Me.Button5.Label = "删除"
        Me.Button5.Name = "Button5"
        Me.Button5.ShowImage = True
        '
        'Group4
        '
        Me.Group4.Items.Add(Me.Button7)
        Me.Group4.Items.Add(Me.Separator1)
        Me.Group4.Items.Add(Me.Button9)
        Me.Group4.Items.Add(Me.Button8)
        Me.Group4.Label = "二维码经典场景"
        Me.Group4.Name = "Group4"
        '
        'Button7
        '
        Me.Button7.ControlSize = Microsoft.Office.Core.RibbonControlSize.RibbonControlSizeLarge
        Me.Button7.Image = My.Resources.Resources.表格
        Me.Button7.Label = "多表添加"
        Me.Button7.Name = "Button7"
        Me.Button7.ShowImage = True
        Me.Button7.SuperTip = "多个sheet固定位置生成二维码"
        '
        'Separator1
        '
        Me.Separator1.Name = "Separator1"
        '
        'Button9
        '
        Me.Button9.ControlSize = Microsoft.Office.Core.RibbonControlSize.RibbonControlSizeLarge
        Me.Button9.Image = My.Resources.Resources.添加卡片
        Me.Button9.Label = "批量标签"
        Me.Button9.Name = "Button9"
        Me.Button9.ShowImage = True
        '
        'Button8
        '
        Me.Button8.ControlSize = Microsoft.Office.Core.RibbonControlSize.RibbonControlSizeLarge
        Me.Button8.Image = My.Resources.Resources.表
        Me.Button8.Label = "填二维码"
        Me.Button8.Name = "Button8"
        Me.Button8.ShowImage = True
        '
        'Group3
        '
        Me.Group3.Items.Add(Me.CheckBox1)
        Me.Group3.Items.Add(Me.EditBox1)
        Me.Group3.Items.Add(Me.EditBox2)
        Me.Group3.Items.Add(Me.Separator2)
        Me.Group3.Items.Add(Me.CheckBox2)
        Me.Group3.Items.Add(Me.EditBox3)
        Me.Group3.Items.Add(Me.EditBox4)
        Me.Group3.Items.Add(Me.Separator4)
        Me.Group3.Items.Add(Me.DropDown1)
        Me.Group3.Items.Add(Me.DropDown2)
        Me.Group3.Items.Add(Me.DropDown3)
        Me.Group3.Label = "自动二维码"
        Me.Group3.Name = "Group3"
        '
        'CheckBox1
        '
        Me.CheckBox1.Label = "开启更新"
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.SuperTip = "开启更新之后，【数据源】代表的单元格区域内容变化，【位置1】所在位置二维码会自动更新。"
        '
        'EditBox1
        '
        Me.EditBox1.Label = "位 置 1"
        Me.EditBox1.Name = "EditBox1"
        Me.EditBox1.SizeString = "12345678"
        Me.EditBox1.Text = Nothing
        '
        'EditBox2
        '
        Me.EditBox2.Label = "数据源1"
        Me.EditBox2.Name = "EditBox2"
        Me.EditBox2.SizeString = "12345678"
        Me.EditBox2.Text = Nothing
        '
        'Separator2
        '
        Me.Separator2.Name = "Separator2"
        '
        'CheckBox2
        '
        Me.CheckBox2.Label = "开启更新"
        Me.CheckBox2.Name = "CheckBox2"
        '
        'EditBox3
        '
        Me.EditBox3.Label = "位 置 2"
        Me.EditBox3.Name = "EditBox3"
        Me.EditBox3.SizeString = "12345678"
        Me.EditBox3.Text = Nothing
        '
        'EditBox4
        '
        Me.EditBox4.Label = "数据源2"
        Me.EditBox4.Name = "EditBox4"
        Me.EditBox4.SizeString = "12345678"
        Me.EditBox4.Text = Nothing
        '
        'Separator4
        '
        Me.Separator4.Name = "Separator4"
        '
        'DropDown1
        '
        RibbonDropDownItemImpl1.Label = "无"
        RibbonDropDownItemImpl2.Label = "换行符"
        RibbonDropDownItemImpl3.Label = "/"
        RibbonDropDownItemImpl4.Label = "-"
        RibbonDropDownItemImpl5.Label = "@"
        RibbonDropDownItemImpl6.Label = "|"
        RibbonDropDownItemImpl7.Label = "空格"
        Me.DropDown1.Items.Add(RibbonDropDownItemImpl1)
        Me.DropDown1.Items.Add(RibbonDropDownItemImpl2)
        Me.DropDown1.Items.Add(RibbonDropDownItemImpl3)
        Me.DropDown1.Items.Add(RibbonDropDownItemImpl4)
        Me.DropDown1.Items.Add(RibbonDropDownItemImpl5)
        Me.DropDown1.Items.Add(RibbonDropDownItemImpl6)
        Me.DropDown1.Items.Add(RibbonDropDownItemImpl7)
        Me.DropDown1.Label = "分 隔 符"
        Me.DropDown1.Name = "DropDown1"
        Me.DropDown1.SizeString = "好好好"
        '
        'DropDown2
        '
        RibbonDropDownItemImpl8.Label = "自适配"
        RibbonDropDownItemImpl9.Label = "30"
        RibbonDropDownItemImpl10.Label = "40"
        RibbonDropDownItemImpl11.Label = "50"
        RibbonDropDownItemImpl12.Label = "60"
        RibbonDropDownItemImpl13.Label = "70"
        RibbonDropDownItemImpl14.Label = "80"
        RibbonDropDownItemImpl15.Label = "90"
        RibbonDropDownItemImpl16.Label = "100"
        RibbonDropDownItemImpl17.Label = "150"
        Me.DropDown2.Items.Add(RibbonDropDownItemImpl8)
        Me.DropDown2.Items.Add(RibbonDropDownItemImpl9)
        Me.DropDown2.Items.Add(RibbonDropDownItemImpl10)
        Me.DropDown2.Items.Add(RibbonDropDownItemImpl11)
        Me.DropDown2.Items.Add(RibbonDropDownItemImpl12)
        Me.DropDown2.Items.Add(RibbonDropDownItemImpl13)
        Me.DropDown2.Items.Add(RibbonDropDownItemImpl14)
        Me.DropDown2.Items.Add(RibbonDropDownItemImpl15)
        Me.DropDown2.Items.Add(RibbonDropDownItemImpl16)
        Me.DropDown2.Items.Add(RibbonDropDownItemImpl17)
        Me.DropDown2.Label = "尺寸大小"
        Me.DropDown2.Name = "DropDown2"
        Me.DropDown2.SizeString = "好好好"
        '
        'DropDown3
        '
        RibbonDropDownItemImpl18.Label = "L7%"
        RibbonDropDownItemImpl19.Label = "M15%"
        RibbonDropDownItemImpl20.Label = "Q25%"
        RibbonDropDownItemImpl21.Label = "H30%"
        Me.DropDown3.Items.Add(RibbonDropDownItemImpl18)
        Me.DropDown3.Items.Add(RibbonDropDownItemImpl19)
        Me.DropDown3.Items.Add(RibbonDropDownItemImpl20)
        Me.DropDown3.Items.Add(RibbonDropDownItemImpl21)
        Me.DropDown3.Label = "纠错等级"
        Me.DropDown3.Name = "DropDown3"
        Me.DropDown3.SizeString = "好好好"
        '
        'Group5
        '
        Me.Group5.Items.Add(Me.CheckBox4)
        Me.Group5.Items.Add(Me.EditBox7)
        Me.Group5.Items.Add(Me.EditBox8)
        Me.Group5.Items.Add(Me.Separator5)
        Me.Group5.Items.Add(Me.Button4)
        Me.Group5.Label = "条形码"
        Me.Group5.Name = "Group5"
        '
        'CheckBox4
        '
        Me.CheckBox4.Label = "开启更新"
        Me.CheckBox4.Name = "CheckBox4"
        '
        'EditBox7
        '
        Me.EditBox7.Label = "位  置"
        Me.EditBox7.Name = "EditBox7"
        Me.EditBox7.SizeString = "12345678"
        Me.EditBox7.Text = Nothing
        '
        'EditBox8
        '
        Me.EditBox8.Label = "数据源"
        Me.EditBox8.Name = "EditBox8"
        Me.EditBox8.SizeString = "12345678"
        Me.EditBox8.Text = Nothing
        '
        'Separator5
        '
        Me.Separator5.Name = "Separator5"
        '
        'Button4
        '
        Me.Button4.ControlSize = Microsoft.Office.Core.RibbonControlSize.RibbonControlSizeLarge
        Me.Button4.Image = My.Resources.Resources.条码
        Me.Button4.Label = "条形码"
        Me.Button4.Name = "Button4"
        Me.Button4.ShowImage = True
        '
        'Group2
        '
        Me.Group2.Items.Add(Me.Button3)
        Me.Group2.Label = "注册相关"
        Me.Group2.Name = "Group2"
        '
        'Button3
        '
        Me.Button3.ControlSize = Microsoft.Office.Core.RibbonControlSize.RibbonControlSizeLarge
        Me.Button3.Image = My.Resources.Resources.注册
        Me.Button3.Label = "注册软件"
        Me.Button3.Name = "Button3"
        Me.Button3.ShowImage = True
        '
        'Ribbon1
        '
        Me.Name = "Ribbon1"
        Me.RibbonType = "Microsoft.Excel.Workbook"
        Me.Tabs.Add(Me.Tab1)
        Me.Tab1.ResumeLayout(False)
        Me.Tab1.PerformLayout()
        Me.Group1.ResumeLayout(False)
        Me.Group1.PerformLayout()
        Me.Group4.ResumeLayout(False)
        Me.Group4.PerformLayout()
        Me.Group3.ResumeLayout(False)
        Me.Group3.PerformLayout()
        Me.Group5.ResumeLayout(False)
        Me.Group5.PerformLayout()
        Me.Group2.ResumeLayout(False)
        Me.Group2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Tab1 As Microsoft.Office.Tools.Ribbon.RibbonTab
    Friend WithEvents Group1 As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents Button1 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button2 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Group2 As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents Button3 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button5 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button6 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button7 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button8 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Group3 As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents CheckBox1 As Microsoft.Office.Tools.Ribbon.RibbonCheckBox
    Friend WithEvents EditBox1 As Microsoft.Office.Tools.Ribbon.RibbonEditBox
    Friend WithEvents Separator2 As Microsoft.Office.Tools.Ribbon.RibbonSeparator
    Friend WithEvents CheckBox2 As Microsoft.Office.Tools.Ribbon.RibbonCheckBox
    Friend WithEvents EditBox3 As Microsoft.Office.Tools.Ribbon.RibbonEditBox
    Friend WithEvents EditBox4 As Microsoft.Office.Tools.Ribbon.RibbonEditBox
    Friend WithEvents EditBox2 As Microsoft.Office.Tools.Ribbon.RibbonEditBox
    Friend WithEvents Separator4 As Microsoft.Office.Tools.Ribbon.RibbonSeparator
    Friend WithEvents DropDown1 As Microsoft.Office.Tools.Ribbon.RibbonDropDown
    Friend WithEvents DropDown2 As Microsoft.Office.Tools.Ribbon.RibbonDropDown
    Friend WithEvents DropDown3 As Microsoft.Office.Tools.Ribbon.RibbonDropDown
    Friend WithEvents Group4 As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents Button9 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Separator1 As Microsoft.Office.Tools.Ribbon.RibbonSeparator
    Friend WithEvents Group5 As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents CheckBox4 As Microsoft.Office.Tools.Ribbon.RibbonCheckBox
    Friend WithEvents EditBox7 As Microsoft.Office.Tools.Ribbon.RibbonEditBox
    Friend WithEvents EditBox8 As Microsoft.Office.Tools.Ribbon.RibbonEditBox
    Friend WithEvents Separator5 As Microsoft.Office.Tools.Ribbon.RibbonSeparator
    Friend WithEvents Button4 As Microsoft.Office.Tools.Ribbon.RibbonButton
End Class

Partial Class ThisRibbonCollection

    <System.Diagnostics.DebuggerNonUserCode()> _
    Friend ReadOnly Property Ribbon1() As Ribbon1
        Get
            Return Me.GetRibbon(Of Ribbon1)()
        End Get
    End Property
End Class
