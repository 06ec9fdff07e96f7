Imports Xunit

''' <summary>The colour dialog, the palette window and the version dialog, opened from the main window.</summary>
Public Class DialogTests

    ''' <summary>Opens a modal dialog from the main window and moves it onto the screen.</summary>
    Private Shared Function OpenDialog(ByVal app As RunningApp, ByVal button As Button, ByVal title As String) As Form
        ' The click is posted with BeginInvoke because the dialog it opens runs a modal loop, and
        ' a blocking Invoke would only return once that dialog closed.
        app.UiLater(Sub() button.PerformClick())
        Dim dialog As Form = app.WaitForForm(title)
        ' A bare Xvfb has no window manager, so a centred dialog may stand partly off the screen.
        app.Ui(Sub() dialog.Location = New Point(300, 100))
        ' Waiting here lets the move take effect, so later ScreenPoint calls measure the dialog at
        ' its new place.
        app.Settle()
        Return dialog
    End Function

    Private Shared Function ButtonOf(ByVal app As RunningApp, ByVal dialog As Form, ByVal text As String) As Button
        ' First throws if no button in the dialog has exactly this text.
        Return app.Ui(Function() dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = text))
    End Function

    ''' <summary>
    ''' Reads the pixel actually shown on screen, so the test learns a swatch's colour without
    ''' knowing how the dialog stores it.
    ''' </summary>
    Private Shared Function ScreenColour(ByVal p As Point) As Color
        Using pixel As New Bitmap(1, 1), g As Graphics = Graphics.FromImage(pixel)
            g.CopyFromScreen(p, Point.Empty, New Size(1, 1))
            Return pixel.GetPixel(0, 0)
        End Using
    End Function

    <Fact>
    Public Sub ColorDialog_OkTakesTheChosenColourAndCancelChangesNothing()
        Using app As New RunningApp()
            Dim dialog As Form = OpenDialog(app, app.Main.btnColorDialog, "Color")
            ' The colour swatches sit one level down, inside the dialog's child controls, and are
            ' matched by their runtime type name.
            Dim swatches As Control() = app.Ui(Function() dialog.Controls.Cast(Of Control)() _
                .SelectMany(Function(c) c.Controls.Cast(Of Control)()) _
                .Where(Function(c) c.GetType().Name = "SmallColorControl").ToArray())
            Dim chosen As Point = app.ScreenPoint(swatches(0))
            ' The colour is read before the click, while nothing has changed on screen yet.
            Dim colour As Color = ScreenColour(chosen)
            app.ClickAt(chosen)
            app.ClickAt(app.ScreenPoint(ButtonOf(app, dialog, "OK")))

            ' Code keeps only the low 24 bits of ToArgb as six uppercase hex digits, so 204, 204,
            ' 204 gives CCCCCC.
            Dim code As String = RunningApp.Code(colour)
            ' The hex field and the swatch code match here because the lowercase button is not
            ' pressed.
            Dim expected As String() = {"Hand-operated", colour.R.ToString(), colour.G.ToString(), colour.B.ToString(), code, code}
            ' If swatch 0 were the default grey, the readout would pass without anything having
            ' been taken from the dialog.
            Assert.NotEqual("CCCCCC", code)
            Assert.Equal(expected, app.Readout())
            Assert.Equal(code, app.ClipboardText())

            dialog = OpenDialog(app, app.Main.btnColorDialog, "Color")
            app.ClickAt(app.ScreenPoint(swatches(1)))
            ' After choosing another swatch, Cancel must leave the readout exactly as OK left it.
            app.ClickAt(app.ScreenPoint(ButtonOf(app, dialog, "Cancel")))
            Assert.Equal(expected, app.Readout())
        End Using
    End Sub

    <Fact>
    Public Sub Palette_OpensAsColorCubeAndTheComboRepaintsEachPalette()
        Using app As New RunningApp()
            ' The cast reaches cmbType, lblCode and pnlColor on the palette form.
            Dim palette As fclsCrlPalette = CType(OpenDialog(app, app.Main.btnColorPalette, "ColorPalette"), fclsCrlPalette)
            ' Only panels named with the pnl_ prefix count as swatches; 21 columns times 13 rows
            ' gives the 273.
            Dim swatches As Panel() = app.Ui(Function() palette.Controls.OfType(Of Panel)().Where(Function(p) p.Name.StartsWith("pnl_")).ToArray())
            Assert.Equal(273, swatches.Length)
            Assert.Equal(21, swatches.Select(Function(p) p.Left).Distinct().Count())
            Assert.Equal(13, swatches.Select(Function(p) p.Top).Distinct().Count())

            ' Read through Ui on every call, so each check sees the colour after the combo's
            ' repaint.
            Dim swatch39 As Func(Of String) = Function() app.Ui(Function() RunningApp.Code(palette.Controls("pnl_39").BackColor))
            Assert.Equal("669933", swatch39())
            ' Index 39 differs in every palette; Color Cube comes last to show it is repainted too.
            Dim expected As String() = {"669933", "00CC66", "99FFFF", "DD0000", "D8D8D8"}
            For Each index As Integer In {1, 2, 3, 4, 0}
                ' Setting SelectedIndex from code raises SelectedIndexChanged as a user's pick
                ' would, so the repaint happens without a click.
                app.Ui(Sub() palette.cmbType.SelectedIndex = index)
                Assert.Equal(expected(index), swatch39())
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Palette_HoverPreviewsASwatchAndClickSendsItInTheChosenCase()
        Using app As New RunningApp()
            ' The lowercase button is pressed first, to show that hovering keeps an uppercase "#"
            ' label while the code that is sent follows the chosen case.
            app.ClickAt(app.ScreenPoint(app.Main.optLower))
            Dim palette As fclsCrlPalette = CType(OpenDialog(app, app.Main.btnColorPalette, "ColorPalette"), fclsCrlPalette)
            Dim swatch As Point = app.ScreenPoint(app.Ui(Function() palette.Controls("pnl_40")))
            ' The pointer only moves here; hovering alone must update lblCode and pnlColor.
            app.Xdo("mousemove", swatch.X, swatch.Y)
            Assert.Equal("#66CC33", app.Ui(Function() palette.lblCode.Text))
            Assert.Equal("66CC33", app.Ui(Function() RunningApp.Code(palette.pnlColor.BackColor)))

            ' The click lands at the pointer's current place, still over pnl_40.
            app.Xdo("click", 1)
            ' 66CC33 is 102, 204, 51; the hex field takes the lowercase choice, while Code always
            ' gives uppercase.
            Assert.Equal({"Hand-operated", "102", "204", "51", "66cc33", "66CC33"}, app.Readout())
            Assert.Equal("66cc33", app.ClipboardText())
            Assert.False(app.Ui(Function() palette.Visible), "the palette closed")
        End Using
    End Sub

    <Fact>
    Public Sub Version_ShowsTheFileVersionAndClosesWithItsButton()
        Using app As New RunningApp()
            ' The cast reaches lblVersion and btnClose.
            Dim version As fclsVersion = CType(OpenDialog(app, app.Main.btnVer, "Version Information"), fclsVersion)
            ' The tests build the program with file version 2.3.4.5; the designer text is Ver.1.0.0.
            Assert.Equal("Ver.2.3.4", app.Ui(Function() version.lblVersion.Text))

            ' A real pointer click is used so that the button's own handler closes the dialog.
            app.ClickAt(app.ScreenPoint(version.btnClose))
            Assert.False(app.Ui(Function() version.Visible), "the dialog closed")
        End Using
    End Sub
End Class
