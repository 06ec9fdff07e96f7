Imports System.Threading

''' <summary>
''' Starts the program as its Sub Main does, on a UI thread of its own, and drives it from the test
''' thread: calls on the UI thread, the real pointer and keyboard through xdotool, and the clipboard
''' through xclip.
''' </summary>
Public NotInheritable Class RunningApp
    Implements IDisposable

    Public ReadOnly Main As Form1
    Private ReadOnly uiThread As Thread

    Public Sub New()
        uiThread = New Thread(Sub() GetColor.My.MyApplication.Main(New String() {}))
        uiThread.SetApartmentState(ApartmentState.STA)
        uiThread.IsBackground = True
        uiThread.Start()
        Main = CType(WaitForForm("Color Syringe"), Form1)
    End Sub

    ''' <summary>Waits until a form with this title has loaded and is shown.</summary>
    Public Function WaitForForm(ByVal title As String) As Form
        For attempt As Integer = 1 To 100
            Dim forms As Form() = {}
            Try
                forms = Application.OpenForms.Cast(Of Form)().ToArray()
            Catch ex As InvalidOperationException
                ' The UI thread changed the list meanwhile; look again.
            End Try
            For Each f As Form In forms
                If f IsNot Nothing AndAlso f.Text = title AndAlso f.Visible Then
                    Thread.Sleep(300)
                    Return f
                End If
            Next
            Thread.Sleep(100)
        Next
        Throw New TimeoutException("No form """ & title & """ opened.")
    End Function

    ''' <summary>What the main window shows: label, R, G, B, hex code and the swatch's colour code.</summary>
    Public Function Readout() As String()
        Dim w As Form1 = Main
        Return Ui(Function() New String() {w.lblCoord.Text, w.txtR.Text, w.txtG.Text, w.txtB.Text, w.txtHtml.Text, Code(w.pnlColor.BackColor)})
    End Function

    Public Shared Function Code(ByVal c As Color) As String
        Return (c.ToArgb() And &HFFFFFF).ToString("X6")
    End Function

    Public Function Ui(Of T)(ByVal read As Func(Of T)) As T
        Return CType(Main.Invoke(read), T)
    End Function

    Public Sub Ui(ByVal act As Action)
        Main.Invoke(act)
    End Sub

    ''' <summary>Posts an action that opens a modal dialog, which would block an Invoke.</summary>
    Public Sub UiLater(ByVal act As Action)
        Main.BeginInvoke(act)
    End Sub

    ''' <summary>Gives the UI thread time to take the X events that xdotool sent.</summary>
    Public Sub Settle()
        Thread.Sleep(300)
        Ui(Sub() Return)
    End Sub

    ''' <summary>The screen point at the centre of a control.</summary>
    Public Function ScreenPoint(ByVal c As Control) As Point
        Return Ui(Function() c.PointToScreen(New Point(c.Width \ 2, c.Height \ 2)))
    End Function

    Public Sub Xdo(ByVal ParamArray args() As Object)
        Run("xdotool", String.Join(" ", args))
        Settle()
    End Sub

    Public Sub PressAt(ByVal p As Point)
        Xdo("mousemove", p.X, p.Y, "mousedown", 1)
    End Sub

    Public Sub ClickAt(ByVal p As Point)
        Xdo("mousemove", p.X, p.Y, "click", 1)
    End Sub

    ''' <summary>Clicks into a text box and types over its text, key by key.</summary>
    Public Sub TypeInto(ByVal box As TextBox, ByVal text As String)
        ClickAt(ScreenPoint(box))
        Ui(Sub() box.SelectAll())
        Xdo("type", "--delay", 50, """" & text & """")
    End Sub

    Public Function ClipboardText() As String
        Return Run("xclip", "-o -selection clipboard")
    End Function

    ''' <summary>A borderless window of one colour at a fixed place, something to sample.</summary>
    Public Sub ShowColouredWindow(ByVal colour As Color, ByVal bounds As Rectangle)
        Ui(Sub() Call New Form With {.FormBorderStyle = FormBorderStyle.None, .StartPosition = FormStartPosition.Manual,
                                     .Bounds = bounds, .BackColor = colour, .ShowInTaskbar = False}.Show())
    End Sub

    Private Shared Function Run(ByVal program As String, ByVal arguments As String) As String
        Dim info As New ProcessStartInfo(program, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using p As Process = Process.Start(info)
            Dim output As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return output
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Newest first, so each modal dialog ends its own loop before the main window closes.
        For Each f As Form In Ui(Function() Application.OpenForms.Cast(Of Form)().Reverse().ToArray())
            Ui(Sub() f.Close())
            Thread.Sleep(200)
        Next
        ' A box left invalid cancels the closing, as it does for a user; the thread is ended then.
        If Not uiThread.Join(2000) Then Ui(Sub() Application.ExitThread())
        If Not uiThread.Join(3000) Then Throw New InvalidOperationException("The program did not close.")
    End Sub
End Class
