' Stand-in for the C1 ribbon controls, built on Windows Forms: a form whose visual style colours
' its status bars, a status bar, and the buttons and drop-down menus that it holds.
Imports System.ComponentModel
Imports C1.Win.C1Themes

Namespace C1.Framework
    Public Enum AutoSizeElement
        Width
    End Enum
End Namespace

Namespace C1.Win.C1Ribbon

    Public Enum VisualStyle
        Custom
        Office2007Black
        Office2007Blue
        Office2007Silver
        Office2010Black
        Office2010Blue
        Office2010Silver
    End Enum

    Public Class C1RibbonForm
        Inherits Form

        Private style As C1.Win.C1Ribbon.VisualStyle = C1.Win.C1Ribbon.VisualStyle.Custom

        ' The status bars take the colours of the theme named like the style; Custom leaves them as they are.
        Public Property VisualStyle As C1.Win.C1Ribbon.VisualStyle
            Get
                Return style
            End Get
            Set(value As C1.Win.C1Ribbon.VisualStyle)
                style = value
                Dim theme As C1Theme = C1ThemeController.GetThemeByName(value.ToString(), False)
                If theme Is Nothing Then Return
                For Each bar As C1StatusBar In Controls.OfType(Of C1StatusBar)()
                    theme.ApplyTo(bar)
                Next
            End Set
        End Property

        Public Property VisualStyleHolder As C1.Win.C1Ribbon.VisualStyle
            Get
                Return VisualStyle
            End Get
            Set(value As C1.Win.C1Ribbon.VisualStyle)
                VisualStyle = value
            End Set
        End Property
    End Class

    Public Class C1StatusBar
        Inherits StatusStrip
        Implements ISupportInitialize

        Public Sub New()
            ' A springing label keeps the right pane's items at the right end of the bar.
            Items.Add(New ToolStripStatusLabel With {.Spring = True})
            RightPaneItems = New RibbonItemCollection(Items)
        End Sub

        Public Property AutoSizeElement As C1.Framework.AutoSizeElement
        Public ReadOnly Property RightPaneItems As RibbonItemCollection

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            SuspendLayout()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ResumeLayout()
        End Sub
    End Class

    Public Class RibbonItemCollection
        Private ReadOnly items As ToolStripItemCollection

        Friend Sub New(items As ToolStripItemCollection)
            Me.items = items
        End Sub

        Public Sub Add(item As ToolStripItem)
            items.Add(item)
        End Sub

        Public Function Add(text As String) As RibbonButton
            Dim button As New RibbonButton With {.Text = text}
            Add(button)
            Return button
        End Function
    End Class

    Public Class RibbonButton
        Inherits ToolStripMenuItem

        Public Property SmallImage As Image
            Get
                Return Image
            End Get
            Set(value As Image)
                Image = value
            End Set
        End Property
    End Class

    ' Clicking the menu drops its items down.
    Public Class RibbonMenu
        Inherits RibbonButton

        Public Sub New()
            Items = New RibbonItemCollection(DropDownItems)
        End Sub

        Public ReadOnly Property Items As RibbonItemCollection
    End Class

End Namespace
