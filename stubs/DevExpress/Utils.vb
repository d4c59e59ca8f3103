' Stand-in for the DevExpress WinForms suite, which no registry serves: the types and members that
' the add-in's windows call, on plain WinForms. Skins, look-and-feel, appearance and tooltips are inert.
Namespace DevExpress.Utils
    Public Enum DefaultBoolean
        [True]
        [False]
        [Default]
    End Enum

    Public Enum Trimming
        [Default]
        None
    End Enum

    Public Enum WordWrap
        [Default]
        Wrap
        NoWrap
    End Enum

    Public Enum FormatType
        None
        DateTime
        Custom
    End Enum

    Public Enum GroupElementLocation
        [Default]
        AfterText
    End Enum

    Public Class FormatInfo
        Public Property FormatString As String
        Public Property FormatType As FormatType
    End Class

    Public Class TextOptions
        Public Property Trimming As Trimming
        Public Property WordWrap As WordWrap
    End Class

    Public Class AppearanceOptions
        Public Property UseBackColor As Boolean
        Public Property UseTextOptions As Boolean
        Public Property UseImage As Boolean
    End Class

    Public Class AppearanceObject
        Public Property BackColor As Color
        Public Property Image As Image
        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions
    End Class

    Public Class ToolTipItem
        Public Property Text As String
        Public Property LeftIndent As Integer
    End Class

    Public Class ToolTipTitleItem
        Inherits ToolTipItem
        Public Property Image As Image
        Public ReadOnly Property Appearance As New AppearanceObject
    End Class

    Public Class SuperToolTip
        Public ReadOnly Property Items As New List(Of ToolTipItem)
    End Class
End Namespace

Namespace DevExpress.LookAndFeel
    Public Class UserLookAndFeel
        Public Property SkinName As String
        Public Property UseDefaultLookAndFeel As Boolean
    End Class
End Namespace

Namespace DevExpress.UserSkins
    Public Class OfficeSkins
        Public Shared Sub Register()
        End Sub
    End Class

    Public Class BonusSkins
        Public Shared Sub Register()
        End Sub
    End Class
End Namespace

Namespace DevExpress.Data
    Public Enum ColumnSortOrder
        None
        Ascending
        Descending
    End Enum
End Namespace
