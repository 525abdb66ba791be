' Lets the user pick an application-wide theme from a ribbon menu and keeps the form's ribbon
' visual style in step with it. Load adds one button per theme name, and clicking a button sets
' the application theme. That change raises ApplicationThemeChanged, whose handler maps the
' theme's name to a matching ribbon style.
Imports C1.Win.C1Themes
Imports C1.Win.C1Ribbon
Public Class Form1

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        For Each s As String In C1.Win.C1Themes.C1ThemeController.GetThemes()
            Dim itm As C1.Win.C1Ribbon.RibbonButton = Me.rmTheme.Items.Add(s)
            ' Every button shares this handler, which reads the theme name back from the button's
            ' text.
            AddHandler itm.Click, AddressOf themeSelected
        Next
        AddHandler C1ThemeController.ApplicationThemeChanged, AddressOf ApplicationThemeChanged
        Me.VisualStyle = VisualStyle.Office2010Blue
    End Sub

    Private Sub themeSelected(sender As Object, e As EventArgs)
        Dim itm As RibbonButton = DirectCast(sender, RibbonButton)
        C1.Win.C1Themes.C1ThemeController.ApplicationTheme = itm.Text
    End Sub

    Private Sub ApplicationThemeChanged()
        Application.DoEvents()
        ' Custom is the fallback, so any theme not named in the cases below leaves the ribbon on
        ' Custom style.
        Dim vs As C1.Win.C1Ribbon.VisualStyle = VisualStyle.Custom
        Dim theme As C1.Win.C1Themes.C1Theme = getApplicationTheme()
        Select Case theme.Name
            Case "Office2007Black"
                vs = C1.Win.C1Ribbon.VisualStyle.Office2007Black
            Case "Office2007Blue"
                vs = C1.Win.C1Ribbon.VisualStyle.Office2007Blue
            Case "Office2007Silver"
                vs = C1.Win.C1Ribbon.VisualStyle.Office2007Silver
            Case "Office2010Black"
                vs = C1.Win.C1Ribbon.VisualStyle.Office2010Black
            Case "Office2010Blue"
                vs = C1.Win.C1Ribbon.VisualStyle.Office2010Blue
            Case "Office2010Silver"
                vs = C1.Win.C1Ribbon.VisualStyle.Office2010Silver
        End Select
        Me.VisualStyle = vs
    End Sub

    Public Function getApplicationTheme() As C1.Win.C1Themes.C1Theme
        Dim appThemeName As String = C1ThemeController.ApplicationTheme
        ' A value of "(none)" is treated as Office2010Blue, matching the style set at load.
        If appThemeName = "(none)" Then appThemeName = "Office2010Blue"
        Return C1ThemeController.GetThemeByName(appThemeName, True)
    End Function

    Private Sub RibbonButton1_Click(sender As Object, e As EventArgs) Handles RibbonButton1.Click
        ' Only the ribbon style is reset here; the application theme stays as it was, so the two
        ' can differ.
        Me.VisualStyle = VisualStyle.Office2010Blue
        Debug.Print(C1.Win.C1Themes.C1ThemeController.ApplicationTheme)
        Debug.Print(Me.VisualStyle)
    End Sub
End Class
