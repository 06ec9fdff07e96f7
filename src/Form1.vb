''' <summary>
''' A screen colour picker that shows the colour as decimal R, G and B and as a six-digit hex
''' string, with a swatch panel and a clipboard copy. Timer1 drives the sampling: pressing the mouse
''' on pnlColor starts it, each tick reads the screen pixel under the pointer through the screen
''' device context opened at load, and releasing stops it and copies the hex text. Typed values flow
''' the other way: the Validating handlers call blnShowColorBox, which parses one representation,
''' rewrites the other and repaints the swatch. A second area captures a 60x60 patch around the
''' pointer and shows it enlarged, growing the form from gintHeight to gintLHeight until btnClose
''' shrinks it back.
''' </summary>
Public Class Form1
    'カーソルを動かしている最中(mouse down)に（ドラッグ中）
    'イベントが発生して、カーソルが飛んでしまう現象（F5実行時）
    'どうもデバック中にフォームのタイトルバー部分を
    'マウスでダブルクリックするとイベントが発行してしまう様


    'フォームを最大化して、フォームのボーダー部分にカーソルを動かすと
    'カーソルが飛ぶ。それについての対処が不十分


    'フォームが最前面表示されていても、常にスクリーンキャプチャーした結果
    '（色の状態）を取得しているのでカーソル位置のウィンドウが見えた状態で
    '取得するには、場合によって画面を隠し、裏でウィンドウを表示している所を
    '最前面にするまで何かされる必要がある。
    'なので、画面上でマウスをドラッグした所をキャプチャーして、
    'そのキャプチャー結果に彩度情報を吐き出して欲しい

    Private hwnd As IntPtr
    ''' <summary>
    ''' Screen device context, opened once in Form1_Load and read by every timer tick.
    ''' </summary>
    Private hdc As IntPtr
    ''' <summary>
    ''' Working buffer for the hex string, rebuilt from the three decimal boxes wherever decimal
    ''' values become the source.
    ''' </summary>
    Private strHtml As String
    Private gstrPath As String  '現在実行中のEXEがおいてある場所
    ''' <summary>
    ''' Collapsed and expanded form heights; both initial values are overwritten in Form1_Load from
    ''' the designer layout.
    ''' </summary>
    Private gintHeight As Integer = 110
    Private gintLHeight As Integer = 326

    Private Declare Function GetDesktopWindow Lib "user32" () As IntPtr
    Private Declare Function GetDC Lib "user32" (ByVal hwnd As IntPtr) As IntPtr
    Private Declare Function GetPixel Lib "gdi32" (ByVal hdc As IntPtr, ByVal nXPos As Integer, ByVal nYPos As Integer) As Integer

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        hwnd = IntPtr.Zero
        ' A zero window handle makes GetDC return a context for the whole screen, so GetPixel
        ' takes screen coordinates directly, matching MousePosition.
        hdc = GetDC(hwnd)

        Me.Text = "Color Syringe"
        Me.MaximizeBox = False ' 最大化ボタンを表示しない
        Me.Location = New Point(0, 0)      'フォームの初期表示は左上
        ' The designer height becomes the expanded height, and the collapsed height drops Panel1,
        ' the close button and a 10-pixel margin: a 326 height, a 200-high Panel1 and a 23-high
        ' button give 93.
        Me.gintLHeight = Me.Height         '下からの余白確保
        Me.gintHeight = Me.gintLHeight - Me.Panel1.Height - Me.btnClose.Height - 10

        Me.Height = gintHeight

        'カレントディレクトリを記憶
        '※EXEがstartupからタスクバーに打ち込まれた場合を想定
        Me.gstrPath = System.IO.Path.GetDirectoryName( _
           System.Reflection.Assembly.GetExecutingAssembly().Location)
        ' Guarantees a trailing backslash so a file name can be appended straight onto the path.
        If Microsoft.VisualBasic.Right(gstrPath, 1) <> "\" Then gstrPath = gstrPath & "\"

        ' Only the interval is set here; the timer runs solely between MouseDown and MouseUp on
        ' pnlColor.
        Me.Timer1.Interval = 10

        Me.txtR.Text = "204"
        Me.txtG.Text = "204"
        Me.txtB.Text = "204"

        '開始時RGBをhtml用に変換
        Me.strHtml = ""
        ' Each channel becomes two hex digits by prefixing "0" and keeping the rightmost two: 204
        ' gives "cc", then "0cc", then "cc"; 5 gives "5", then "05".
        Me.strHtml = Me.strHtml & Microsoft.VisualBasic.Right("0" & Convert.ToString(CInt(Me.txtR.Text), 16), 2)
        Me.strHtml = Me.strHtml & Microsoft.VisualBasic.Right("0" & Convert.ToString(CInt(Me.txtG.Text), 16), 2)
        Me.strHtml = Me.strHtml & Microsoft.VisualBasic.Right("0" & Convert.ToString(CInt(Me.txtB.Text), 16), 2)

        '色情報設定
        Me.txtHtml.Text = strHtml.ToUpper
        ' The start colour 204,204,204 shows as CCCCCC; this path uppercases without consulting
        ' optLower.
        Me.pnlColor.BackColor = Color.FromArgb(CInt(Me.txtR.Text), CInt(Me.txtG.Text), CInt(Me.txtB.Text))

        ' フォームがアクティブになるように設定
        Me.pnlColor.Focus()

        Me.lblCoord.Text = "Default"

    End Sub

    ''' <summary>
    ''' Samples the pixel under the pointer about every 10 ms during a press on pnlColor and
    ''' refreshes the label, boxes, hex text and swatch; the clipboard is written only on MouseUp,
    ''' so it gets the last sample.
    ''' </summary>
    Private Sub timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        'フォーム座標位置の色取得

        Me.lblCoord.Text = System.Windows.Forms.Control.MousePosition.X & " x " & System.Windows.Forms.Control.MousePosition.Y
        ' GetPixel returns a COLORREF with red in the low byte, and FromWin32 unpacks it. So
        ' 0x00CC8844 gives R=68, G=136, B=204. The pixel is read once, so all three channels come
        ' from the same point even while the pointer moves.
        Dim pixel As Color = System.Drawing.ColorTranslator.FromWin32(GetPixel(hdc, MousePosition.X, MousePosition.Y))
        Me.txtR.Text = pixel.R.ToString
        Me.txtG.Text = pixel.G.ToString
        Me.txtB.Text = pixel.B.ToString

        Me.strHtml = ""
        Me.strHtml = Me.strHtml & Microsoft.VisualBasic.Right("0" & Convert.ToString(CInt(Me.txtR.Text), 16), 2)
        Me.strHtml = Me.strHtml & Microsoft.VisualBasic.Right("0" & Convert.ToString(CInt(Me.txtG.Text), 16), 2)
        Me.strHtml = Me.strHtml & Microsoft.VisualBasic.Right("0" & Convert.ToString(CInt(Me.txtB.Text), 16), 2)

        ' optLower checked means lowercase, unchecked means uppercase. The same rule is repeated
        ' wherever the hex text is set.
        If Me.optLower.Checked = False Then
            Me.strHtml = Me.strHtml.ToUpper
        End If
        Me.txtHtml.Text = strHtml
        ' The swatch is rebuilt from the text boxes just written, so it always matches the
        ' displayed numbers.
        Me.pnlColor.BackColor = Color.FromArgb(CInt(Me.txtR.Text), CInt(Me.txtG.Text), CInt(Me.txtB.Text))

    End Sub

    Private Sub pnlColor_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlColor.MouseDown
        ' Sampling runs while the button is held; the panel keeps mouse capture during the press,
        ' so MouseUp still reaches it after the pointer is dragged over other windows.
        Me.Timer1.Start()

        'メインオブジェクトの属するアセンブリを読み込む
        Dim ass As System.Reflection.Assembly = _
            System.Reflection.Assembly.GetExecutingAssembly()
        Dim cur As System.Windows.Forms.Cursor
        Dim ico As System.Drawing.Icon

        ' Select Case True takes the first checked option; when none of options 2 to 4 is checked
        ' the cur1 icon is used. Resource names are the assembly's root namespace plus the file
        ' name.
        Select Case True
            Case Me.optCur2.Checked
                ico = New System.Drawing.Icon(ass.GetManifestResourceStream("GetColor.cur2.ico"))
            Case Me.optCur3.Checked
                ico = New System.Drawing.Icon(ass.GetManifestResourceStream("GetColor.cur3.ico"))
            Case Me.optCur4.Checked
                ico = New System.Drawing.Icon(ass.GetManifestResourceStream("GetColor.cur4.ico"))
            Case Else
                ico = New System.Drawing.Icon(ass.GetManifestResourceStream("GetColor.cur1.ico"))
        End Select

        cur = New System.Windows.Forms.Cursor(ico.Handle)
        Cursor.Current = cur
        '一応取得用カーソル変更
        pnlColor.Focus()

        ' Sampling overwrites the boxes with valid numbers, so any earlier validation marks are
        ' cleared.
        Me.ErrorProvider1.SetError(Me.txtR, "")
        Me.ErrorProvider1.SetError(Me.txtG, "")
        Me.ErrorProvider1.SetError(Me.txtB, "")
        Me.ErrorProvider1.SetError(Me.txtHtml, "")

    End Sub

    Private Sub pnlColor_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlColor.MouseUp
        Me.Timer1.Stop()
        '  色の部分を
        '下部に表示するテキストとクリップボードに書き込みを行う。
        Clipboard.SetDataObject(Me.txtHtml.Text, True)

    End Sub


    Private Sub optLower_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optLower.CheckedChanged
        If Me.optLower.Checked Then
            ' Only the case of the existing hex text changes; the digits and decimal boxes are
            ' untouched, and the result is copied again.
            Me.txtHtml.Text = Me.txtHtml.Text.ToLower
        Else
            Me.txtHtml.Text = Me.txtHtml.Text.ToUpper
        End If
        Clipboard.SetDataObject(Me.txtHtml.Text, True)
        pnlColor.Focus()
    End Sub

    ''' <summary>
    ''' Each of the four Click handlers clears the other three, so a single cursor option stays
    ''' checked for pnlColor_MouseDown to read.
    ''' </summary>
    Private Sub optCur1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCur1.Click
        Me.optCur2.Checked = False
        Me.optCur3.Checked = False
        Me.optCur4.Checked = False
        pnlColor.Focus()
    End Sub

    Private Sub optCur2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCur2.Click
        Me.optCur1.Checked = False
        Me.optCur3.Checked = False
        Me.optCur4.Checked = False
        pnlColor.Focus()
    End Sub

    Private Sub optCur3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCur3.Click
        Me.optCur1.Checked = False
        Me.optCur2.Checked = False
        Me.optCur4.Checked = False
        pnlColor.Focus()
    End Sub

    Private Sub optCur4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCur4.Click
        Me.optCur1.Checked = False
        Me.optCur2.Checked = False
        Me.optCur3.Checked = False
        pnlColor.Focus()
    End Sub

    Private Sub btnVer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVer.Click
        pnlColor.Focus()
        Dim gfrmVer As New fclsVersion
        ' A form shown with ShowDialog is not disposed when closed, hence the explicit Dispose
        ' afterwards.
        gfrmVer.ShowDialog(Me)
        gfrmVer.Dispose()
    End Sub

    ''' <summary>
    ''' Copies the screen region whose top-left is (intX, intY) into a 60x60 bitmap, then draws it
    ''' scaled up to Panel1's size with nearest-neighbour interpolation so each screen pixel stays a
    ''' sharp block; a 180x180 Panel1 makes every source pixel a 3x3 block.
    ''' </summary>
    Private Sub GetCapture(ByVal intX As Integer, ByVal intY As Integer)
        '
        'VBスクリーンキャプチャ
        '

        'VB2005は描画にGraphicsオブジェクトを用いるため、
        '描画先のBitmapを生成しGraphicsオブジェクトにセットする
        'Bitmapオブジェクトは指定フォーマット(引数Formatの値)
        'PixelFormatオブジェクトで取扱い、
        'PixelFormat.Format32bppArgb、PixelFormat.Format32bppRgbが取扱う事のできる
        'BMPフォーマット
        Dim bmpImage As New Bitmap(60, 60, System.Drawing.Imaging.PixelFormat.Format32bppArgb)

        'GrahicsオブジェクトはBitmapオブジェクトがない場合、生成できない為
        '先に作成しておいたBitmapオブジェクトからGraphicsオブジェクトに変換する
        Using graph As Graphics = Graphics.FromImage(bmpImage)
            ' The copy size is picPreview.Size as it stands before the resize below; anything past
            ' 60x60 falls outside the target bitmap.
            graph.CopyFromScreen(intX, intY, 0, 0, picPreview.Size, CopyPixelOperation.SourceCopy)
        End Using

        Dim intWidth As Integer
        Dim intHeight As Integer
        Dim gr As Graphics
        intWidth = Me.Panel1.Width
        intHeight = Me.Panel1.Height

        'PictureBoxの大きさを調節 
        picPreview.Width = intWidth
        picPreview.Height = intHeight
        ' Expands the form so the preview area becomes visible.
        Me.Height = gintLHeight

        'キャプチャーしたイメージを代入する 
        If picPreview.Image IsNot Nothing Then picPreview.Image.Dispose()
        ' The previous image is disposed first so repeated captures do not pile up bitmaps.
        picPreview.Image = New Bitmap(intWidth, intHeight)
        'Bitmap画像からGraphicsオブジェクトを作成 
        gr = Graphics.FromImage(picPreview.Image)
        '補間方法として最近傍補間を指定する 
        gr.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.NearestNeighbor
        '画像を拡大して描画する 
        gr.DrawImage(bmpImage, 0, 0, intWidth, intHeight)
        'リソースを解放する 
        gr.Dispose()
        bmpImage.Dispose()

    End Sub

    Private Sub picExpands_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picExpands.MouseDown
        '画像だけじゃ分かりにくいので
        'カーソルを取得用のターゲットカーソルに変更する
        Dim ass As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly()
        Dim cur As System.Windows.Forms.Cursor
        Dim ico As System.Drawing.Icon
        ico = New System.Drawing.Icon(ass.GetManifestResourceStream("GetColor.target.ico"))
        cur = New System.Windows.Forms.Cursor(ico.Handle)
        Cursor.Current = cur

    End Sub

    Private Sub picExpands_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picExpands.MouseUp
        ' Subtracting 30 centres the 60x60 capture on the pointer: at (500, 400) it covers x 470
        ' to 529 and y 370 to 429.
        Me.GetCapture(MousePosition.X - 30, MousePosition.Y - 30)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        '戻す
        Me.Height = gintHeight
        ' Collapses the form and frees the preview bitmap before dropping the reference.
        If Me.picPreview.Image IsNot Nothing Then Me.picPreview.Image.Dispose()
        Me.picPreview.Image = Nothing     'キャプチャーイメージを開放

    End Sub


    Private Sub txtR_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtR.KeyPress
        '数値、改行、BSキー以外は無効に
        If (e.KeyChar < "0" Or e.KeyChar > "9") And e.KeyChar <> ControlChars.Back And e.KeyChar <> ControlChars.Cr Then e.Handled = True
    End Sub

    Private Sub txtG_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtG.KeyPress
        '数値、改行、BSキー以外は無効に
        If (e.KeyChar < "0" Or e.KeyChar > "9") And e.KeyChar <> ControlChars.Back And e.KeyChar <> ControlChars.Cr Then e.Handled = True
    End Sub

    Private Sub txtB_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtB.KeyPress
        '数値、改行、BSキー以外は無効に
        If (e.KeyChar < "0" Or e.KeyChar > "9") And e.KeyChar <> ControlChars.Back And e.KeyChar <> ControlChars.Cr Then e.Handled = True
    End Sub

    Private Sub txtR_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtR.Validating
        '無効なときのエラーの設定

        If blnShowColorBox(1) = True Then
            Me.ErrorProvider1.SetError(Me.txtR, "")
        Else
            'キャンセル
            e.Cancel = True
            Me.ErrorProvider1.SetError(Me.txtR, "0 ～ 255 の整数を入力して下さい。")
        End If

    End Sub

    Private Sub txtG_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtG.Validating
        '無効なときのエラーの設定

        If blnShowColorBox(1) = True Then
            Me.ErrorProvider1.SetError(Me.txtG, "")
        Else
            'キャンセル
            e.Cancel = True
            Me.ErrorProvider1.SetError(Me.txtG, "0 ～ 255 の整数を入力して下さい。")
        End If

    End Sub


    Private Sub txtB_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtB.Validating
        '無効なときのエラーの設定

        If blnShowColorBox(1) = True Then
            Me.ErrorProvider1.SetError(Me.txtB, "")
        Else
            'キャンセル
            e.Cancel = True
            Me.ErrorProvider1.SetError(Me.txtB, "0 ～ 255 の整数を入力して下さい。")
        End If

    End Sub

    Private Sub txtHtml_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHtml.KeyPress
        '16進数（0 ～ 9、A ～ F）とBSキー以外は無効に

        If (e.KeyChar >= "0" And e.KeyChar <= "9") Or e.KeyChar = ControlChars.Back Or _
            (UCase(e.KeyChar) = "A") Or _
            (UCase(e.KeyChar) = "B") Or _
            (UCase(e.KeyChar) = "C") Or _
            (UCase(e.KeyChar) = "D") Or _
            (UCase(e.KeyChar) = "E") Or _
            (UCase(e.KeyChar) = "F") Then

        Else
            e.Handled = True
        End If

    End Sub

    Private Sub txtHtml_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtHtml.Validating
        '無効なときのエラーの設定

        If blnShowColorBox(2) = True Then
            Me.ErrorProvider1.SetError(Me.txtHtml, "")
        Else
            'キャンセル
            e.Cancel = True
            Me.ErrorProvider1.SetError(Me.txtHtml, "16進数でRGB値を6桁で指定して下さい。")
        End If

    End Sub

    ''' <summary>
    ''' Returns False on any exception or a hex length other than six; every failure happens before
    ''' the swatch or any box is written, so False leaves the form unchanged.
    ''' </summary>
    Private Function blnShowColorBox(ByVal intFlg As Integer) As Boolean

        Dim intR As Integer
        Dim intG As Integer
        Dim intB As Integer

        Try
            ' The decimal boxes are parsed in both modes, so an empty or non-numeric decimal box
            ' also fails hex validation.
            intR = CInt(Me.txtR.Text)
            intG = CInt(Me.txtG.Text)
            intB = CInt(Me.txtB.Text)

            If intFlg = 2 Then
                ' Six characters split into three pairs: "1A2B3C" gives R=26, G=43, B=60.
                If Len(Me.txtHtml.Text) <> 6 Then
                    '桁数エラーの時
                    Return False
                End If
                ''16→256
                intR = Convert.ToInt32(Microsoft.VisualBasic.Left(txtHtml.Text, 2), 16)
                intG = Convert.ToInt32(Mid(txtHtml.Text, 3, 2), 16)
                intB = Convert.ToInt32(Microsoft.VisualBasic.Right(txtHtml.Text, 2), 16)

            End If

            pnlColor.BackColor = Color.FromArgb(intR, intG, intB)

            ' Writes back whichever representation was not the source: mode 2 with "ff8000" sets
            ' the boxes to 255, 128 and 0.
            If intFlg = 1 Then
                'RGB値⇒Html値
                Me.strHtml = ""
                Me.strHtml = Me.strHtml & Microsoft.VisualBasic.Right("0" & Convert.ToString(CInt(Me.txtR.Text), 16), 2)
                Me.strHtml = Me.strHtml & Microsoft.VisualBasic.Right("0" & Convert.ToString(CInt(Me.txtG.Text), 16), 2)
                Me.strHtml = Me.strHtml & Microsoft.VisualBasic.Right("0" & Convert.ToString(CInt(Me.txtB.Text), 16), 2)
                Me.txtHtml.Text = strHtml
            Else
                ''16→256
                Me.txtR.Text = Convert.ToInt32(Microsoft.VisualBasic.Left(Me.txtHtml.Text, 2), 16).ToString
                Me.txtG.Text = Convert.ToInt32(Mid(Me.txtHtml.Text, 3, 2), 16).ToString
                Me.txtB.Text = Convert.ToInt32(Microsoft.VisualBasic.Right(Me.txtHtml.Text, 2), 16).ToString

            End If

            ' Reapplies the case choice, since mode 1 builds lowercase hex and mode 2 keeps
            ' whatever case was typed.
            If Me.optLower.Checked = False Then
                Me.txtHtml.Text = Me.txtHtml.Text.ToUpper
            Else
                Me.txtHtml.Text = Me.txtHtml.Text.ToLower
            End If

            ' Marks the colour as entered by hand, and every successful validation refreshes the
            ' clipboard.
            Me.lblCoord.Text = "Hand-operated"
            Clipboard.SetDataObject(Me.txtHtml.Text, True)

        Catch ex As Exception
            Return False
        End Try

        Return True

    End Function

    Private Sub btnColorDialog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColorDialog.Click

        Dim dlg As New ColorDialog        'ダイアログボックスのインスタンスを作成する
        ' The dialog opens on the current swatch colour; on Cancel nothing changes.
        dlg.Color = Me.pnlColor.BackColor 'デフォルトで選択されている色を指定する

        'ダイアログボックスを表示する
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            '戻り値がOKの場合は、選択した色を取得する
            Me.pnlColor.BackColor = dlg.Color
            ' The boxes and hex text are filled directly instead of through blnShowColorBox, using
            ' the same two-digit conversion and case rule.
            Me.txtR.Text = dlg.Color.R.ToString
            Me.txtG.Text = dlg.Color.G.ToString
            Me.txtB.Text = dlg.Color.B.ToString

            'RGB値⇒Html値
            Me.strHtml = ""
            Me.strHtml = Me.strHtml & Microsoft.VisualBasic.Right("0" & Convert.ToString(CInt(Me.txtR.Text), 16), 2)
            Me.strHtml = Me.strHtml & Microsoft.VisualBasic.Right("0" & Convert.ToString(CInt(Me.txtG.Text), 16), 2)
            Me.strHtml = Me.strHtml & Microsoft.VisualBasic.Right("0" & Convert.ToString(CInt(Me.txtB.Text), 16), 2)
            Me.txtHtml.Text = strHtml

            If Me.optLower.Checked = False Then
                Me.txtHtml.Text = Me.txtHtml.Text.ToUpper
            Else
                Me.txtHtml.Text = Me.txtHtml.Text.ToLower
            End If

            Me.lblCoord.Text = "Hand-operated"
            Clipboard.SetDataObject(Me.txtHtml.Text, True)

        End If

        pnlColor.Focus()
        dlg.Dispose()


    End Sub

    Private Sub btnColorPalette_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColorPalette.Click

        pnlColor.Focus()

        ' The palette dialog is modal and nothing is read back from it here; it is disposed after
        ' closing.
        Dim gfrmDlg As New fclsCrlPalette
        gfrmDlg.ShowDialog(Me)
        gfrmDlg.Dispose()

    End Sub
End Class
