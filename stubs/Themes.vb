' Stand-in for the C1 theme controls: a small built-in set of colour themes that the theme
' controller applies to the controls following the application theme.
Imports System.ComponentModel

Namespace C1.Win.C1Themes

    Public Class C1Theme
        Public ReadOnly Property Name As String
        Public ReadOnly Property BackColor As Color
        Public ReadOnly Property ForeColor As Color

        Public Sub New(name As String, backColor As Color, foreColor As Color)
            Me.Name = name
            Me.BackColor = backColor
            Me.ForeColor = foreColor
        End Sub

        Friend Sub ApplyTo(control As Control)
            ' A tool strip keeps its colours in its own properties, which hide the control's.
            Dim strip As ToolStrip = TryCast(control, ToolStrip)
            If strip IsNot Nothing Then
                strip.BackColor = BackColor
                strip.ForeColor = ForeColor
            Else
                control.BackColor = BackColor
                control.ForeColor = ForeColor
            End If
        End Sub
    End Class

    Public Class C1ThemeController
        Inherits Component
        Implements ISupportInitialize

        ''' <summary>
        ''' This stub knows only these seven themes, each reduced to one back colour and one fore
        ''' colour painted on the whole control; the C1 theme library ships a larger built-in set
        ''' whose themes style many more properties of each kind of control.
        ''' </summary>
        Private Shared ReadOnly themes As C1Theme() = {
            New C1Theme("Office2007Black", Color.FromArgb(83, 83, 83), Color.White),
            New C1Theme("Office2007Blue", Color.FromArgb(191, 219, 255), Color.Black),
            New C1Theme("Office2007Silver", Color.FromArgb(208, 212, 221), Color.Black),
            New C1Theme("Office2010Black", Color.FromArgb(60, 60, 60), Color.White),
            New C1Theme("Office2010Blue", Color.FromArgb(207, 221, 238), Color.Black),
            New C1Theme("Office2010Silver", Color.FromArgb(233, 237, 241), Color.Black),
            New C1Theme("HighContrast", Color.Black, Color.Yellow)}
        Private Shared ReadOnly followers As New List(Of Control)
        Private Shared applicationThemeName As String = "(none)"

        Public Shared Event ApplicationThemeChanged As EventHandler

        Public Shared Function GetThemes() As String()
            Return themes.Select(Function(t) t.Name).ToArray()
        End Function

        Public Shared Function GetThemeByName(themeName As String, throwException As Boolean) As C1Theme
            Dim theme As C1Theme = themes.FirstOrDefault(Function(t) t.Name = themeName)
            If theme Is Nothing AndAlso throwException Then
                Throw New ArgumentException("There is no theme named '" & themeName & "'.", NameOf(themeName))
            End If
            Return theme
        End Function

        ' Setting it applies the theme to every control that follows the application theme.
        Public Shared Property ApplicationTheme As String
            Get
                Return applicationThemeName
            End Get
            Set(value As String)
                applicationThemeName = value
                Dim theme As C1Theme = GetThemeByName(value, False)
                If theme IsNot Nothing Then followers.ForEach(AddressOf theme.ApplyTo)
                RaiseEvent ApplicationThemeChanged(Nothing, EventArgs.Empty)
            End Set
        End Property

        ' "(default)" makes the control follow the application theme; any other name applies that theme.
        Public Sub SetTheme(control As Control, themeName As String)
            If themeName <> "(default)" Then
                GetThemeByName(themeName, True).ApplyTo(control)
                Return
            End If
            followers.Add(control)
            AddHandler control.Disposed, Sub() followers.Remove(control)
            GetThemeByName(applicationThemeName, False)?.ApplyTo(control)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
