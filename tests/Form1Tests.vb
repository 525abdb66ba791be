Imports System.IO
Imports C1.Win.C1Ribbon
Imports C1.Win.C1Themes

Public Class Form1Tests
    ' The application theme is shared by the process: this is read before any test here picks one.
    Private Shared ReadOnly themeWhileNonePicked As String = ReadThemeWhileNonePicked()

    ''' <summary>
    ''' The form is built and disposed without being shown, so nothing in this read depends on
    ''' Form1's Load event.
    ''' </summary>
    Private Shared Function ReadThemeWhileNonePicked() As String
        Using form As New Form1()
            Return form.getApplicationTheme().Name
        End Using
    End Function

    ''' <summary>
    ''' Show raises the form's Load event before it returns; each caller disposes the form through
    ''' Using.
    ''' </summary>
    Private Shared Function ShownForm() As Form1
        Dim form As New Form1()
        form.Show()
        Return form
    End Function

    Private Shared Function ThemeItem(form As Form1, themeName As String) As ToolStripItem
        ' Single throws when no menu item, or more than one, carries that text, so a missing or
        ' repeated theme name fails the test here.
        Return form.rmTheme.DropDownItems.Cast(Of ToolStripItem)().Single(Function(item) item.Text = themeName)
    End Function

    <Fact>
    Public Sub LoadListsEveryThemeAndStartsOnOffice2010Blue()
        Using form As Form1 = ShownForm()
            ' The sequences are compared item by item, so the menu must list the themes in the
            ' same order that GetThemes returns them.
            Assert.Equal(C1ThemeController.GetThemes(), form.rmTheme.DropDownItems.Cast(Of ToolStripItem)().Select(Function(item) item.Text))
            Assert.Equal(VisualStyle.Office2010Blue, form.VisualStyle)
        End Using
        ' This value was captured when the class was first used, before this test or any other in
        ' the class clicked a theme.
        Assert.Equal("Office2010Blue", themeWhileNonePicked)
    End Sub

    <Fact>
    Public Sub PickingAThemeMakesItTheApplicationThemeWithItsStyle()
        Using form As Form1 = ShownForm()
            ThemeItem(form, "Office2010Black").PerformClick()
            Assert.Equal("Office2010Black", C1ThemeController.ApplicationTheme)
            Assert.Equal(VisualStyle.Office2010Black, form.VisualStyle)

            ThemeItem(form, "HighContrast").PerformClick()
            ' VisualStyle has no member named HighContrast, so the form is expected to fall back
            ' to Custom.
            Assert.Equal(VisualStyle.Custom, form.VisualStyle)
        End Using
    End Sub

    <Fact>
    Public Sub DebugButtonSetsOffice2010BlueAndPrintsThemeThenStyle()
        Dim output As New StringWriter()
        Dim listener As New TextWriterTraceListener(output)
        ' The listener writes whatever Trace receives into the StringWriter.
        Trace.Listeners.Add(listener)
        Try
            Using form As Form1 = ShownForm()
                ThemeItem(form, "Office2007Silver").PerformClick()
                form.RibbonButton1.PerformClick()
                Assert.Equal(VisualStyle.Office2010Blue, form.VisualStyle)
            End Using
        Finally
            ' Removing the listener in Finally stops it from capturing Trace output in later
            ' tests, even when an assertion above fails.
            Trace.Listeners.Remove(listener)
        End Try
        Dim lines As String() = output.ToString().Split({Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries)
        ' CStr on an enum gives its underlying number, not its name: Office2010Blue is the sixth
        ' member, counting from Custom as 0, so the expected second line is "5".
        Assert.Equal({"Office2007Silver", CStr(VisualStyle.Office2010Blue)}, lines)
    End Sub
End Class
