' Part of the DevExpress stand-in (see Utils.vb): DevExpress isn't served, so these types run on plain WinForms.
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils

Namespace DevExpress.XtraEditors.Controls
    Public Enum ButtonPredefines
        Ellipsis
        Combo
    End Enum

    Public Class EditorButton
        Public Sub New()
        End Sub

        ''' <summary>
        ''' The kind is dropped, so the button has no Kind and nothing draws it; DevExpress's
        ''' EditorButton sets Kind from this argument.
        ''' </summary>
        Public Sub New(kind As ButtonPredefines)
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Repository
    ''' <summary>An editor's settings; a BarEditItem edits a date or a time by its kind.</summary>
    Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize

        Public Property Name As String
        Public Property AutoHeight As Boolean
        Public Property [ReadOnly] As Boolean
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property AppearanceReadOnly As New AppearanceObject
        Public ReadOnly Property Buttons As New List(Of Controls.EditorButton)
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property EditFormat As New FormatInfo

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RepositoryItemTimeEdit
        Inherits RepositoryItem
    End Class

    Public Class RepositoryItemDateEdit
        Inherits RepositoryItem
        Public ReadOnly Property VistaTimeProperties As New RepositoryItemTimeEdit
    End Class

    Public Class RepositoryItemMemoEdit
        Inherits RepositoryItem
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem
    End Class

    Public Class RepositoryItemRichTextEdit
        Inherits RepositoryItem
        Public Property ShowCaretInReadOnly As Boolean
    End Class
End Namespace

Namespace DevExpress.XtraEditors
    ''' <summary>A list box that shows its DataSource.</summary>
    Public Class ListBoxControl
        Inherits ListBox
        Implements ISupportInitialize

        Public ReadOnly Property LookAndFeel As New UserLookAndFeel
        ''' <summary>
        ''' SortOrder is only stored and the items keep the data source's order, whereas
        ''' DevExpress's ListBoxControl sorts its items by this value.
        ''' </summary>
        Public Property SortOrder As SortOrder

        ' Keeps DisplayMember when the data source is set, Nothing included, as the window expects.
        Public Shadows Property DataSource As Object
            Get
                Return MyBase.DataSource
            End Get
            Set(value As Object)
                Dim member As String = DisplayMember
                MyBase.DataSource = value
                DisplayMember = member
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraTab
    Public Class XtraTabPage
        Inherits TabPage
    End Class

    Public Class TabPageChangedEventArgs
        Inherits EventArgs

        Public Sub New(prevPage As XtraTabPage, page As XtraTabPage)
            Me.PrevPage = prevPage
            Me.Page = page
        End Sub

        Public ReadOnly Property PrevPage As XtraTabPage
        Public ReadOnly Property Page As XtraTabPage
    End Class

    ''' <summary>Real tab pages; SelectedPageChanged is raised once the designer's set-up is done.</summary>
    Public Class XtraTabControl
        Inherits TabControl
        Implements ISupportInitialize

        Private _initializing As Boolean
        Private _shownPage As XtraTabPage

        Public Event SelectedPageChanged(sender As Object, e As TabPageChangedEventArgs)

        Public ReadOnly Property LookAndFeel As New UserLookAndFeel

        Public Property SelectedTabPage As XtraTabPage
            Get
                Return TryCast(SelectedTab, XtraTabPage)
            End Get
            Set(value As XtraTabPage)
                If TabPages.Contains(value) Then SelectedTab = value
            End Set
        End Property

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            Dim prevPage As XtraTabPage = _shownPage
            _shownPage = SelectedTabPage
            If Not _initializing AndAlso prevPage IsNot _shownPage Then
                RaiseEvent SelectedPageChanged(Me, New TabPageChangedEventArgs(prevPage, _shownPage))
            End If
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _initializing = False
            _shownPage = SelectedTabPage
        End Sub
    End Class
End Namespace
