Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Tests of the main window, each through Form1 as My.Application starts it.</summary>
Public Class MainWindowTests

    <Fact>
    Public Sub Start_OpensCollapsedAtTopLeftInDefaultGrey()
        Using app As New RunningApp()
            Dim w As Form1 = app.Main
            ' The label reads Default and each channel is 204, which is CCCCCC in both the hex
            ' field and the swatch.
            Assert.Equal({"Default", "204", "204", "204", "CCCCCC", "CCCCCC"}, app.Readout())
            Assert.Equal(New Point(0, 0), app.Ui(Function() w.Location))
            ' Collapsed means the client area ends at or above the close button's top edge.
            Assert.True(app.Ui(Function() w.ClientSize.Height <= w.btnClose.Top), "close button and preview hidden")
        End Using
    End Sub

    <Fact>
    Public Sub Sampling_DragFromSwatchFollowsPointerAndCopiesHexOnRelease()
        Using app As New RunningApp()
            ' The window covers 400..600 by 300..500, so the drag's end point 500, 400 falls
            ' inside it.
            app.ShowColouredWindow(Color.FromArgb(171, 205, 239), New Rectangle(400, 300, 200, 200))
            ' The button is pressed on the swatch and held, so the pointer moves below are a drag.
            app.PressAt(app.ScreenPoint(app.Main.pnlColor))
            app.Xdo("mousemove", 500, 400)
            ' The readout is taken before release to prove that it follows the pointer during the
            ' drag.
            Dim duringDrag As String() = app.Readout()
            app.Xdo("mouseup", 1)

            ' The label shows the pointer as "X x Y"; 171, 205, 239 is ABCDEF.
            Assert.Equal({"500 x 400", "171", "205", "239", "ABCDEF", "ABCDEF"}, duringDrag)
            ' The clipboard is checked only after mouseup.
            Assert.Equal("ABCDEF", app.ClipboardText())
        End Using
    End Sub

    <Fact>
    Public Sub Magnifier_ShowsTheAreaAroundTheReleasePointEnlargedAndCloseDropsIt()
        Using app As New RunningApp()
            Dim w As Form1 = app.Main
            ' The release point is the coloured window's top-left corner, so the centred capture is
            ' dark above and left of the middle and coloured below and right of it.
            app.ShowColouredWindow(Color.FromArgb(0, 200, 100), New Rectangle(500, 400, 200, 200))
            ' Pressing on picExpands, not pnlColor, starts the magnifier drag.
            app.PressAt(app.ScreenPoint(w.picExpands))
            ' A single xdotool call moves and releases with no settle in between.
            app.Xdo("mousemove", 500, 400, "mouseup", 1)

            Assert.True(app.Ui(Function() w.ClientSize.Height >= w.Panel1.Bottom), "the window grew to show the preview")
            Dim size As Size = app.Ui(Function() w.picPreview.Image.Size)
            ' The captured image has exactly Panel1's size, so its pixels map one to one.
            Assert.Equal(app.Ui(Function() w.Panel1.Size), size)
            Dim corner As Color = app.Ui(Function() CType(w.picPreview.Image, Bitmap).GetPixel(5, 5))
            ' Pixels five in from opposite corners fall on opposite sides of the release point.
            Dim farCorner As Color = app.Ui(Function() CType(w.picPreview.Image, Bitmap).GetPixel(size.Width - 5, size.Height - 5))
            Assert.NotEqual(Color.FromArgb(0, 200, 100).ToArgb(), corner.ToArgb())
            Assert.Equal(Color.FromArgb(0, 200, 100).ToArgb(), farCorner.ToArgb())

            ' PerformClick is enough here because no modal dialog is involved.
            app.Ui(Sub() w.btnClose.PerformClick())
            Assert.True(app.Ui(Function() w.ClientSize.Height <= w.btnClose.Top), "the window shrank again")
            ' Closing the preview also clears the image, not just hides it.
            Assert.Null(app.Ui(Function() w.picPreview.Image))
        End Using
    End Sub

    <Fact>
    Public Sub CursorOptions_ActAsOneGroupThatCanBeLeftEmpty()
        Using app As New RunningApp()
            Dim w As Form1 = app.Main
            Dim checkedOnes As Func(Of Boolean()) =
                Function() app.Ui(Function() New Boolean() {w.optCur1.Checked, w.optCur2.Checked, w.optCur3.Checked, w.optCur4.Checked})
            ' optCur2 is the only one checked at start.
            Assert.Equal({False, True, False, False}, checkedOnes())

            app.ClickAt(app.ScreenPoint(w.optCur3))
            Assert.Equal({False, False, True, False}, checkedOnes())

            ' Clicking the checked option again clears it, unlike a standard radio group, so all
            ' four can be off.
            app.ClickAt(app.ScreenPoint(w.optCur3))
            Assert.Equal({False, False, False, False}, checkedOnes())
        End Using
    End Sub

    <Fact>
    Public Sub RgbEntry_LeavingTheBoxRebuildsHexAndCopiesIt()
        Using app As New RunningApp()
            ' TypeInto selects the old text, so "12" replaces 204 instead of being appended to it.
            app.TypeInto(app.Main.txtR, "12")
            ' Tab leaves the box, which triggers the validation and the rebuild of the hex code.
            app.Xdo("key", "Tab")

            ' 12 becomes 0C, padded to two digits, while G and B stay at CC.
            Assert.Equal({"Hand-operated", "12", "204", "204", "0CCCCC", "0CCCCC"}, app.Readout())
            Assert.Equal("0CCCCC", app.ClipboardText())
        End Using
    End Sub

    <Fact>
    Public Sub RgbEntry_EmptyOrAbove255ShowsTheErrorAndKeepsTheFocus()
        Using app As New RunningApp()
            Dim w As Form1 = app.Main
            ' The text is compared exactly, so any change to the message wording breaks this test.
            Const message As String = "0 ～ 255 の整数を入力して下さい。"
            For Each box As TextBox In {w.txtR, w.txtG, w.txtB}
                ' 256 is the first value out of range.
                app.TypeInto(box, "256")
                app.Xdo("key", "Tab")
                Assert.Equal(message, app.Ui(Function() w.ErrorProvider1.GetError(box)))
                ' Focus stays in the box because the error cancels leaving it.
                Assert.Same(box, app.Ui(Function() w.ActiveControl))
                ' Typing 0 clears the error; once all three boxes hold 0, the hex code is 000000.
                app.TypeInto(box, "0")
                app.Xdo("key", "Tab")
                Assert.Equal("", app.Ui(Function() w.ErrorProvider1.GetError(box)))
            Next
            Assert.Equal("000000", app.Ui(Function() w.txtHtml.Text))

            app.TypeInto(w.txtG, "1")
            ' BackSpace removes the only digit, so the box is empty when Tab tries to leave, and
            ' empty is refused like 256.
            app.Xdo("key", "BackSpace", "Tab")
            Assert.Equal(message, app.Ui(Function() w.ErrorProvider1.GetError(w.txtG)))
            Assert.Same(w.txtG, app.Ui(Function() w.ActiveControl))
        End Using
    End Sub

    <Fact>
    Public Sub KeyFilters_RgbTakesDigitsAndBackspaceHexTakesHexDigitsOnly()
        Using app As New RunningApp()
            Dim w As Form1 = app.Main
            For Each box As TextBox In {w.txtR, w.txtG, w.txtB}
                ' The x is dropped by the key filter, leaving 12, and BackSpace still works,
                ' leaving 1.
                app.TypeInto(box, "1x2")
                app.Xdo("key", "BackSpace")
                Assert.Equal("1", app.Ui(Function() box.Text))
            Next

            app.TypeInto(w.txtHtml, "aG9fz0")
            ' G and z are refused, and the accepted hex letters keep the case they were typed in.
            Assert.Equal("a9f0", app.Ui(Function() w.txtHtml.Text))
        End Using
    End Sub

    <Fact>
    Public Sub HexEntry_SixDigitsFillRgbAndOtherLengthsShowTheError()
        Using app As New RunningApp()
            Dim w As Form1 = app.Main
            ' Five digits are refused; exactly six are needed.
            app.TypeInto(w.txtHtml, "1a2b3")
            app.Xdo("key", "Tab")
            Assert.Equal("16進数でRGB値を6桁で指定して下さい。", app.Ui(Function() w.ErrorProvider1.GetError(w.txtHtml)))
            Assert.Same(w.txtHtml, app.Ui(Function() w.ActiveControl))

            ' Focus stayed in the box, so the c is appended and gives 1a2b3c.
            app.Xdo("type", "c")
            app.Xdo("key", "Tab")
            ' 1A is 26, 2B is 43 and 3C is 60; the hex field is uppercased because lowercase is
            ' off.
            Assert.Equal({"Hand-operated", "26", "43", "60", "1A2B3C", "1A2B3C"}, app.Readout())
            Assert.Equal("", app.Ui(Function() w.ErrorProvider1.GetError(w.txtHtml)))
            Assert.Equal("1A2B3C", app.ClipboardText())
        End Using
    End Sub

    <Fact>
    Public Sub CaseButton_PressedGivesLowercaseReleasedUppercaseAndCopiesEach()
        Using app As New RunningApp()
            Dim w As Form1 = app.Main
            ' Pressing optLower lowercases the current code and copies it at once.
            app.ClickAt(app.ScreenPoint(w.optLower))
            Assert.Equal("cccccc", app.Ui(Function() w.txtHtml.Text))
            Assert.Equal("cccccc", app.ClipboardText())

            ' The rebuilt code keeps to the pressed button.
            app.TypeInto(w.txtR, "171")
            app.Xdo("key", "Tab")
            ' 171 is AB, and it is written in lowercase while the button stays pressed.
            Assert.Equal("abcccc", app.Ui(Function() w.txtHtml.Text))

            ' A second click releases the button, which restores uppercase and copies again.
            app.ClickAt(app.ScreenPoint(w.optLower))
            Assert.Equal("ABCCCC", app.Ui(Function() w.txtHtml.Text))
            Assert.Equal("ABCCCC", app.ClipboardText())
        End Using
    End Sub
End Class
