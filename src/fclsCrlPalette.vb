''' <summary>
''' Builds a 21-column grid of swatch panels at load, fills it with a palette, and lets the user
''' pick a color. Hovering a swatch copies its color into the preview panel and into the stored RGB
''' and hex fields. Clicking sends those stored values to Form1, copies the hex to the clipboard and
''' closes. The combo box replaces the palette, but only once loading has finished.
''' </summary>
Public Class fclsCrlPalette

    Private mblnLoaded As Boolean = False
    ''' <summary>
    ''' Indices 0 to 272 give 273 swatches, which is 13 full rows of 21.
    ''' </summary>
    Private mobjPnl(272) As Panel
    Private mstrHtml As String = ""
    Private mintR As Integer = 0
    Private mintG As Integer = 0
    Private mintB As Integer = 0

    Private Sub fclsCrlPalette_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim intRow As Integer = -1
        Dim intCol As Integer = 0
        For i As Integer = 0 To UBound(mobjPnl)
            intCol += 1
            ' Each multiple of 21 starts a new row; intRow starts at -1 so index 0 lands in row 0.
            If i Mod 21 = 0 Then
                intRow += 1
                intCol = 0
            End If

            mobjPnl(i) = New Panel
            With mobjPnl(i)
                ' Example: i = 22 falls in row 1, column 1, so it sits at (17, 41). The 15-pixel
                ' size leaves a 1-pixel gap between 16-pixel cells.
                .Location = New Point((intCol * 16) + 1, (intRow * 16) + 25)
                .Size = New Size(15, 15)
                .BackColor = Color.FromArgb(255, 255, 255)
                .Name = "pnl_" & i
                AddHandler .Click, AddressOf pnlColor_Click
                AddHandler .MouseMove, AddressOf pnlColor_MouseMove
            End With

        Next i
        Me.Controls.AddRange(mobjPnl)
        Me.ResumeLayout(False)
        mdlColorPattern.SetColorCube(mobjPnl)
        mblnLoaded = True
    End Sub

    Private Sub cmbType_SelectedIndexChanged( _
        ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbType.SelectedIndexChanged

        ' Before Load has filled mobjPnl, its entries are Nothing, so the palette setters must not
        ' run.
        If Not mblnLoaded Then
            Exit Sub
        End If

        pnlColor.Focus()
        Select Case cmbType.SelectedIndex
            Case 1
                SetContinuanceTone(mobjPnl)
            Case 2
                SetWindowsOS(mobjPnl)
            Case 3
                SetMacOS(mobjPnl)
            Case 4
                GrayScale(mobjPnl)
            Case Else
                SetColorCube(mobjPnl)
        End Select
    End Sub

    Private Sub pnlColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With Form1
            ' The click uses the values stored by the last MouseMove, not the clicked panel's own
            ' color.
            .pnlColor.BackColor = pnlColor.BackColor
            .txtR.Text = mintR.ToString
            .txtG.Text = mintG.ToString
            .txtB.Text = mintB.ToString
            If Not .optLower.Checked Then
                .txtHtml.Text = mstrHtml.ToUpper
            Else
                .txtHtml.Text = mstrHtml.ToLower
            End If
            System.Windows.Forms.Clipboard.SetDataObject(.txtHtml.Text, True)
            .lblCoord.Text = "Hand-operated"
            Me.Close()
        End With


    End Sub

    Private Sub pnlColor_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        pnlColor.BackColor = CType(sender, Panel).BackColor
        mintR = pnlColor.BackColor.R
        mintG = pnlColor.BackColor.G
        mintB = pnlColor.BackColor.B
        mstrHtml = ""
        ' Padding then keeping two characters gives fixed-width hex. For example, 10 becomes "0a"
        ' and 255 becomes "ff".
        mstrHtml &= Microsoft.VisualBasic.Right("0" & Convert.ToString(mintR, 16), 2)
        mstrHtml &= Microsoft.VisualBasic.Right("0" & Convert.ToString(mintG, 16), 2)
        mstrHtml &= Microsoft.VisualBasic.Right("0" & Convert.ToString(mintB, 16), 2)
        lblCode.Text = "#" & mstrHtml.ToUpper

    End Sub
End Class
