' Part of the DevExpress stand-in (see Utils.vb): DevExpress isn't served, so these types run on plain WinForms.
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraBars
    Public Class ItemClickEventArgs
        Inherits EventArgs

        Public Sub New(item As BarItem)
            Me.Item = item
        End Sub

        Public ReadOnly Property Item As BarItem
    End Class

    ''' <summary>A ribbon item; each link of it shows as a control that follows Enabled.</summary>
    Public Class BarItem
        Inherits Component

        Private _enabled As Boolean = True
        Protected ReadOnly Links As New List(Of Control)

        Public Event ItemClick(sender As Object, e As ItemClickEventArgs)

        Public Property Caption As String
        Public Property Glyph As Image
        Public Property Id As Integer
        Public Property Name As String
        Public Property SuperTip As SuperToolTip

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(value As Boolean)
                _enabled = value
                For Each link As Control In Links
                    link.Enabled = value
                Next
            End Set
        End Property

        ''' <summary>What a click on the item's button does: nothing while the item is disabled.</summary>
        Public Sub PerformClick()
            If Enabled Then RaiseEvent ItemClick(Me, New ItemClickEventArgs(Me))
        End Sub

        Friend Overridable Function CreateLink() As Control
            ' The button carries only Caption, so Glyph, SuperTip and RibbonStyle change nothing
            ' on screen; a DevExpress ribbon draws the glyph at the item's style and shows the
            ' super tip on hover.
            Dim button As New Button With {.Text = Caption, .AutoSize = True, .Enabled = Enabled}
            AddHandler button.Click, Sub() PerformClick()
            Links.Add(button)
            Return button
        End Function
    End Class

    Public Class BarButtonItem
        Inherits BarItem
        Public Property RibbonStyle As Ribbon.RibbonItemStyles
    End Class

    ''' <summary>Edits a date, or a time when its Edit is a RepositoryItemTimeEdit, in EditValue.</summary>
    Public Class BarEditItem
        Inherits BarItem

        Private _editValue As Object
        Private _picker As DateTimePicker

        Public Property Edit As RepositoryItem
        Public Property Width As Integer

        Public Property EditValue As Object
            Get
                Return _editValue
            End Get
            Set(value As Object)
                _editValue = value
                If _picker IsNot Nothing AndAlso TypeOf value Is Date Then _picker.Value = CDate(value)
            End Set
        End Property

        Friend Overrides Function CreateLink() As Control
            Dim panel As New FlowLayoutPanel With {.AutoSize = True, .FlowDirection = FlowDirection.TopDown, .Enabled = Enabled}
            _picker = New DateTimePicker With {.Width = If(Width > 0, Width, 125)}
            If TypeOf Edit Is RepositoryItemTimeEdit Then
                _picker.Format = DateTimePickerFormat.Time
                _picker.ShowUpDown = True
            Else
                _picker.Format = DateTimePickerFormat.Short
            End If
            If TypeOf _editValue Is Date Then _picker.Value = CDate(_editValue)
            AddHandler _picker.ValueChanged, Sub() _editValue = _picker.Value
            panel.Controls.Add(New Label With {.Text = Caption, .AutoSize = True})
            panel.Controls.Add(_picker)
            Links.Add(panel)
            Return panel
        End Function
    End Class

    Public Class BarManagerProperties
        Public Property AllowLinkLighting As Boolean
    End Class

    Public Class BarAndDockingController
        Inherits Component
        Implements ISupportInitialize

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        Public ReadOnly Property PropertiesBar As New BarManagerProperties

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class DefaultBarAndDockingController
        Inherits Component

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub

        Public ReadOnly Property Controller As New BarAndDockingController
    End Class
End Namespace

Namespace DevExpress.XtraBars.Ribbon
    Public Enum RibbonItemStyles
        [Default]
        Large
    End Enum

    Public Class RibbonPageGroup
        Inherits Component
        Public Property Name As String
        Public Property Text As String
        Public ReadOnly Property ItemLinks As New List(Of BarItem)
    End Class

    Public Class RibbonPage
        Inherits Component
        Public Property Name As String
        Public Property Text As String
        Public ReadOnly Property Groups As New List(Of RibbonPageGroup)
    End Class

    ''' <summary>Shows the selected page's groups, each a box of its items' buttons.</summary>
    Public Class RibbonControl
        Inherits FlowLayoutPanel
        Implements ISupportInitialize

        Public Property ApplicationButtonText As String
        Public Property Controller As BarAndDockingController
        Public ReadOnly Property ExpandCollapseItem As New BarButtonItem
        Public ReadOnly Property Items As New List(Of BarItem)
        Public Property MaxItemId As Integer
        Public ReadOnly Property Pages As New List(Of RibbonPage)
        Public ReadOnly Property RepositoryItems As New List(Of RepositoryItem)
        Public Property SelectedPage As RibbonPage

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ' The groups are built once, here: a SelectedPage set later, or pages, groups and
            ' items added after EndInit, never appear, whereas a DevExpress RibbonControl switches
            ' pages and shows its items as they change.
            Dim page As RibbonPage = If(SelectedPage, Pages.FirstOrDefault())
            If page Is Nothing Then Return
            For Each group As RibbonPageGroup In page.Groups
                Dim links As New FlowLayoutPanel With {.AutoSize = True, .WrapContents = False, .Location = New Point(6, 18)}
                For Each item As BarItem In group.ItemLinks
                    links.Controls.Add(item.CreateLink())
                Next
                Dim box As New GroupBox With {.Text = group.Text, .Size = New Size(links.PreferredSize.Width + 12, links.PreferredSize.Height + 24)}
                box.Controls.Add(links)
                Controls.Add(box)
            Next
        End Sub
    End Class
End Namespace
