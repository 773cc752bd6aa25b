' Customizes the skinned navigation pane of a NavBarControl. The registrator's CreateViewInfo
' returns MySkinNavigationPaneViewInfo, which supplies the two painters below in place of the skin
' defaults. Both painters report a minimum size of zero width and one pixel height. The overflow
' panel painter also drops the last button that the base class calculates.
Imports System
Imports System.Drawing
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraNavBar.ViewInfo
Imports DevExpress.Utils.Drawing
Imports DevExpress.Skins

Namespace CustomView
    Public Class MySkinNavigationPaneViewInfo
        Inherits SkinNavigationPaneViewInfo
        
        Public Sub New(navBar As NavBarControl)
            MyBase.New(navBar)
        End Sub
        
        Protected Overrides Function CreateNavPaneSplitterPainter() As NavigationPaneSplitterPainter
            Return New MySkinNavigationPaneSplitterPainter(NavBar)
        End Function
        
        Protected Overrides Function CreateNavPaneOverflowPanelPainter() As NavigationPaneOverflowPanelPainter
            Return New MyNavigationPaneOverflowPanelPainter(NavBar)
        End Function
    End Class
    
    Public Class MyNavigationPaneOverflowPanelPainter
        Inherits SkinNavigationPaneOverflowPanelPainter
        
        Public Sub New(navBar As NavBarControl)
            MyBase.New(navBar)
        End Sub
        
        Protected Overrides Sub CalcButtons(e As NavigationPaneOverflowPanelInfo)
            MyBase.CalcButtons(e)
            ' This runs after the base call has filled the list, so it removes whichever button
            ' the base placed last; removing before the base call would not affect the calculated
            ' buttons.
            e.Buttons.RemoveAt(e.Buttons.Count - 1)
        End Sub
        
        Public Overrides Function CalcObjectMinBounds(e As ObjectInfoArgs) As Rectangle
            Dim bounds As Rectangle = Rectangle.Empty
            ' Rectangle.Empty is all zeros, so the result is location 0,0, width 0, height 1.
            bounds.Height = 1
            Return bounds
        End Function
    End Class
    
    Public Class MySkinNavigationPaneSplitterPainter
        Inherits SkinNavigationPaneSplitterPainter
        
        Public Sub New(provider As ISkinProvider)
            MyBase.New(provider)
        End Sub
        
        Public Overrides Function CalcObjectMinBounds(e As ObjectInfoArgs) As Rectangle
            ' This gives the splitter the same one-pixel-high minimum as the overflow panel.
            Dim bounds As Rectangle = Rectangle.Empty
            bounds.Height = 1
            Return bounds
        End Function
    End Class
    
    Public Class MySkinNavigationPaneViewInfoRegistrator
        Inherits SkinNavigationPaneViewInfoRegistrator
        
        Public Overrides Function CreateViewInfo(navBar As NavBarControl) As NavBarViewInfo
            Return New MySkinNavigationPaneViewInfo(navBar)
        End Function
    End Class
End Namespace
