' Stand-in for DevExpress.LookAndFeel, DevExpress.Skins and DevExpress.UserSkins.
' Skins are not drawn: look-and-feel objects only hold the names/styles the code sets.
Imports System.ComponentModel

Namespace DevExpress.LookAndFeel
    Public Enum LookAndFeelStyle
        Flat
        UltraFlat
        Style3D
        Office2003
        Skin
    End Enum

    Public Class UserLookAndFeel
        Private Shared ReadOnly defLaf As New UserLookAndFeel
        Public Shared ReadOnly Property [Default] As UserLookAndFeel
            Get
                Return defLaf
            End Get
        End Property
        Public Property SkinName As String = "Caramel"
        Public Property Style As LookAndFeelStyle = LookAndFeelStyle.Skin
        Public Property UseDefaultLookAndFeel As Boolean = True
        Public Property ParentLookAndFeel As UserLookAndFeel

        Public Sub SetSkinStyle(skinName As String)
            Me.SkinName = skinName : Style = LookAndFeelStyle.Skin : UseDefaultLookAndFeel = False
        End Sub
    End Class

    Public Class DefaultLookAndFeel
        Inherits Component
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container?.Add(Me)
        End Sub
        Public ReadOnly Property LookAndFeel As UserLookAndFeel
            Get
                Return UserLookAndFeel.Default
            End Get
        End Property
    End Class
End Namespace

Namespace DevExpress.Skins
    Public Interface ISkinProvider
        ReadOnly Property SkinName As String
    End Interface

    Public Class SkinManager
        Public Shared Property AllowFormSkins As Boolean
        Public Shared Sub EnableFormSkins()
            AllowFormSkins = True
        End Sub
    End Class
End Namespace

Namespace DevExpress.UserSkins
    Public Class BonusSkins
        Public Shared Property Registered As Boolean
        Public Shared Sub Register()
            Registered = True
        End Sub
    End Class
End Namespace

' The DevExpress.Data enums (ColumnSortOrder, SummaryItemType) are declared in XtraGrid.vb, their only user.
