' Stand-in for the VSTO runtime's ribbon (Microsoft.Office.Tools.Ribbon, Microsoft.Office.Core), which these
' machines lack: the controls that Ribbon1.Designer.vb makes, each usable the way Office's user uses it.
Imports System.ComponentModel

Namespace Microsoft.Office.Core
    Public Enum RibbonControlSize
        RibbonControlSizeRegular = 0
        RibbonControlSizeLarge = 1
    End Enum
End Namespace

Namespace Microsoft.Office.Tools.Ribbon

    Public Class RibbonControlEventArgs
        Inherits EventArgs
    End Class

    Public Class RibbonFactory
        ''' <summary>The ribbons made with this factory, in the order they were made.</summary>
        Public ReadOnly Property Ribbons As New List(Of RibbonBase)

        Public Function CreateRibbonTab() As RibbonTab
            Return New RibbonTab
        End Function

        Public Function CreateRibbonGroup() As RibbonGroup
            Return New RibbonGroup
        End Function

        Public Function CreateRibbonButton() As RibbonButton
            Return New RibbonButton
        End Function

        Public Function CreateRibbonCheckBox() As RibbonCheckBox
            Return New RibbonCheckBox
        End Function

        Public Function CreateRibbonEditBox() As RibbonEditBox
            Return New RibbonEditBox
        End Function

        Public Function CreateRibbonDropDown() As RibbonDropDown
            Return New RibbonDropDown
        End Function

        Public Function CreateRibbonDropDownItem() As RibbonDropDownItem
            Return New RibbonDropDownItem
        End Function

        Public Function CreateRibbonSeparator() As RibbonSeparator
            Return New RibbonSeparator
        End Function
    End Class

    Public Class RibbonBase
        Inherits Component
        Public ReadOnly Property Factory As RibbonFactory
        Public ReadOnly Property Tabs As New List(Of RibbonTab)
        Public Property Name As String
        Public Property RibbonType As String
        Public Event Close As EventHandler

        Public Sub New(ByVal factory As RibbonFactory)
            Me.Factory = factory
            factory.Ribbons.Add(Me)
        End Sub

        Friend Sub OnClose()
            RaiseEvent Close(Me, EventArgs.Empty)
        End Sub

        ''' <summary>
        ''' SuspendLayout, ResumeLayout and PerformLayout have empty bodies in this stub, here and
        ''' on RibbonComponent, so they neither suspend nor apply any layout logic, unlike VSTO,
        ''' where they suspend and resume the layout of the ribbon's controls.
        ''' </summary>
        Public Sub SuspendLayout()
        End Sub

        Public Sub ResumeLayout(ByVal performLayout As Boolean)
        End Sub

        Public Sub PerformLayout()
        End Sub
    End Class

    Public Class RibbonCollectionBase
        Private ReadOnly Factory As RibbonFactory

        Protected Sub New(ByVal factory As RibbonFactory)
            Me.Factory = factory
        End Sub

        Protected Function GetRibbon(Of T As RibbonBase)() As T
            Return Factory.Ribbons.OfType(Of T)().FirstOrDefault()
        End Function
    End Class

    Public MustInherit Class RibbonComponent
        Public Property Name As String
        Public Property Label As String

        Public Sub SuspendLayout()
        End Sub

        Public Sub ResumeLayout(ByVal performLayout As Boolean)
        End Sub

        Public Sub PerformLayout()
        End Sub
    End Class

    Public Class RibbonTab
        Inherits RibbonComponent
        Public ReadOnly Property Groups As New List(Of RibbonGroup)
    End Class

    Public Class RibbonGroup
        Inherits RibbonComponent
        Public ReadOnly Property Items As New List(Of RibbonControl)
    End Class

    Public MustInherit Class RibbonControl
        Inherits RibbonComponent
        Public Property SuperTip As String
        Public Property SizeString As String
    End Class

    Public Class RibbonSeparator
        Inherits RibbonControl
    End Class

    Public Class RibbonButton
        Inherits RibbonControl
        Public Property ControlSize As Microsoft.Office.Core.RibbonControlSize
        Public Property Image As Image
        Public Property ShowImage As Boolean
        Public Event Click(ByVal sender As Object, ByVal e As RibbonControlEventArgs)

        ''' <summary>The user clicks the button.</summary>
        Public Sub PerformClick()
            RaiseEvent Click(Me, New RibbonControlEventArgs)
        End Sub
    End Class

    Public Class RibbonCheckBox
        Inherits RibbonControl
        Public Property Checked As Boolean
        Public Event Click(ByVal sender As Object, ByVal e As RibbonControlEventArgs)

        ''' <summary>The user clicks the box: it toggles, then Click is raised.</summary>
        Public Sub PerformClick()
            Checked = Not Checked
            RaiseEvent Click(Me, New RibbonControlEventArgs)
        End Sub
    End Class

    Public Class RibbonEditBox
        Inherits RibbonControl
        Public Property Text As String
        Public Event TextChanged(ByVal sender As Object, ByVal e As RibbonControlEventArgs)

        ''' <summary>The user types a text and leaves the box; setting Text from code raises nothing.</summary>
        Public Sub PerformTextChanged(ByVal text As String)
            Me.Text = text
            RaiseEvent TextChanged(Me, New RibbonControlEventArgs)
        End Sub
    End Class

    Public Class RibbonDropDownItem
        Inherits RibbonComponent
    End Class

    Public Class RibbonDropDown
        Inherits RibbonControl
        Public ReadOnly Property Items As New List(Of RibbonDropDownItem)
        Private index As Integer
        Public Event SelectionChanged(ByVal sender As Object, ByVal e As RibbonControlEventArgs)

        ''' <summary>The first item until the user picks another, as in Office.</summary>
        Public ReadOnly Property SelectedItemIndex As Integer
            Get
                Return index
            End Get
        End Property

        ''' <summary>
        ''' SelectedItem and SelectedItemIndex are read-only in this stub, unlike VSTO, where code
        ''' can also set either one; here only PerformSelect moves the selection.
        ''' </summary>
        Public ReadOnly Property SelectedItem As RibbonDropDownItem
            Get
                Return Items(index)
            End Get
        End Property

        ''' <summary>The user picks the item at this index.</summary>
        Public Sub PerformSelect(ByVal itemIndex As Integer)
            index = itemIndex
            RaiseEvent SelectionChanged(Me, New RibbonControlEventArgs)
        End Sub
    End Class
End Namespace

Namespace Microsoft.Office.Tools
    ''' <summary>What the VSTO runtime calls on an add-in: start it, and end it when Office closes.</summary>
    Public Interface IEntryPoint
        Sub Initialize()
        Sub FinishInitialization()
        Sub OnStartup()
        Sub OnShutdown()
    End Interface

    Public MustInherit Class AddInBase
        Implements IEntryPoint
        Private ReadOnly Factory As Excel.ApplicationFactory
        Private ReadOnly Services As IServiceProvider
        Public Event Startup As EventHandler
        Public Event Shutdown As EventHandler

        Protected Sub New(ByVal factory As Excel.ApplicationFactory, ByVal serviceProvider As IServiceProvider, ByVal primaryCookie As String, ByVal identifier As String)
            Me.Factory = factory
            Services = serviceProvider
        End Sub

        Protected Function GetHostItem(Of T)(ByVal type As Type, ByVal primaryCookie As String) As T
            Return Services.GetService(type)
        End Function

        Protected Overridable Sub Initialize() Implements IEntryPoint.Initialize
        End Sub

        Protected Overridable Sub FinishInitialization() Implements IEntryPoint.FinishInitialization
        End Sub

        ''' <summary>Office asks for the ribbons first: every ribbon class of the add-in is made, then Startup is raised.</summary>
        Protected Overridable Sub OnStartup() Implements IEntryPoint.OnStartup
            For Each ribbonType In [GetType]().Assembly.GetTypes().Where(Function(t) GetType(Ribbon.RibbonBase).IsAssignableFrom(t) AndAlso Not t.IsAbstract)
                Activator.CreateInstance(ribbonType)
            Next
            RaiseEvent Startup(Me, EventArgs.Empty)
        End Sub

        Protected Overridable Sub OnShutdown() Implements IEntryPoint.OnShutdown
            RaiseEvent Shutdown(Me, EventArgs.Empty)
            For Each created In Factory.GetRibbonFactory().Ribbons.ToList()
                created.OnClose()
                created.Dispose()
            Next
        End Sub
    End Class
End Namespace

Namespace Microsoft.Office.Tools.Excel
    ''' <summary>Hands the add-in its Excel Application and the ribbon factory.</summary>
    Public Class ApplicationFactory
        Implements IServiceProvider
        Private ReadOnly Application As Microsoft.Office.Interop.Excel.Application
        Private ReadOnly Ribbons As New Ribbon.RibbonFactory

        Public Sub New(ByVal application As Microsoft.Office.Interop.Excel.Application)
            Me.Application = application
        End Sub

        Public Function GetRibbonFactory() As Ribbon.RibbonFactory
            Return Ribbons
        End Function

        Public Function GetService(ByVal serviceType As Type) As Object Implements IServiceProvider.GetService
            Return If(serviceType.IsInstanceOfType(Application), Application, Nothing)
        End Function
    End Class
End Namespace
