''' <summary>
''' Dialog2 is a settings panel for rendering options that live as fields on Form1's default
''' instance. On Load it copies each option from Form1 into its controls and restores its last
''' screen position. After that, every control's change handler writes its value back to Form1 and
''' repaints Form1.PictureBox1, so the preview follows each edit at once. Each handler acts only
''' while the dialog is visible, so changes made while it is hidden never reach Form1. Font width
''' and height edits also reload the font file through Form1.LoadFontB. Those two inputs and the
''' fixed-width option are locked whenever Form1.IsBFWFont is True.
''' </summary>
Public Class Dialog2
    Private Sub Dialog2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Form1.Dialog2X and Dialog2Y are kept current by Dialog2_Move, so the dialog reopens
        ' where it was last left.
        Me.Location = New Point(Form1.Dialog2X, Form1.Dialog2Y)
        SpaceWidth.Value = Form1.SpaceWidth
        LineSpacing.Value = Form1.LineSpacing
        LetterSpacing.Value = Form1.LetterSpacing
        ASCIIStart.Value = Form1.ASCIIStart
        XOffset.Value = Form1.XOffset
        YOffset.Value = Form1.YOffset
        ClipWidth.Value = Form1.ClipWidth
        ClipHeight.Value = Form1.ClipHeight
        ZoomFac.Value = Form1.ZoomFac
        EnableClipping.Checked = Form1.EnableClipping
        ShowClipRect.Checked = Form1.ShowClipRect
        ShowBackground.Checked = Form1.ShowBackground
        OverrideBackColor.Checked = Form1.OverrideBackColor
        ForceTransparency.Checked = Form1.ForceTransparency
        IsFixedWidth.Checked = Form1.IsFixedWidth
        FontWidth.Value = Form1.CharFontWidth
        FontHeight.Value = Form1.CharFontHeight
        ' The cell-size inputs, their labels and the fixed-width box are disabled when IsBFWFont
        ' is True. Their handlers test the same flag, so a value set in code still cannot change
        ' Form1 in that case.
        FontWidth.Enabled = Form1.IsBFWFont = False
        FontHeight.Enabled = Form1.IsBFWFont = False
        Label10.Enabled = Form1.IsBFWFont = False
        Label11.Enabled = Form1.IsBFWFont = False
        IsFixedWidth.Enabled = Form1.IsBFWFont = False
    End Sub

    Private Sub SpaceWidth_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpaceWidth.ValueChanged
        ' Every handler below follows the same pattern: copy one control value into the matching
        ' Form1 field, then call Refresh so PictureBox1 repaints with it.
        If Me.Visible = True Then
            Form1.SpaceWidth = SpaceWidth.Value
            Form1.PictureBox1.Refresh()
        End If
    End Sub

    Private Sub XOffset_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XOffset.ValueChanged
        If Me.Visible = True Then
            Form1.XOffset = XOffset.Value
            Form1.PictureBox1.Refresh()
        End If
    End Sub

    Private Sub YOffset_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles YOffset.ValueChanged
        If Me.Visible = True Then
            Form1.YOffset = YOffset.Value
            Form1.PictureBox1.Refresh()
        End If
    End Sub

    Private Sub ClipWidth_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClipWidth.ValueChanged
        If Me.Visible = True Then
            Form1.ClipWidth = ClipWidth.Value
            Form1.PictureBox1.Refresh()
        End If
    End Sub

    Private Sub ClipHeight_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClipHeight.ValueChanged
        If Me.Visible = True Then
            Form1.ClipHeight = ClipHeight.Value
            Form1.PictureBox1.Refresh()
        End If
    End Sub

    Private Sub LineSpacing_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LineSpacing.ValueChanged
        If Me.Visible = True Then
            Form1.LineSpacing = LineSpacing.Value
            Form1.PictureBox1.Refresh()
        End If
    End Sub

    Private Sub LetterSpacing_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LetterSpacing.ValueChanged
        If Me.Visible = True Then
            Form1.LetterSpacing = LetterSpacing.Value
            Form1.PictureBox1.Refresh()
        End If
    End Sub

    Private Sub ASCIIStart_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ASCIIStart.ValueChanged
        If Me.Visible = True Then
            Form1.ASCIIStart = ASCIIStart.Value
            Form1.PictureBox1.Refresh()
        End If
    End Sub

    Private Sub EnableClipping_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnableClipping.CheckedChanged
        If Me.Visible = True Then
            Form1.EnableClipping = EnableClipping.Checked
            Form1.PictureBox1.Refresh()
        End If
    End Sub

    Private Sub ShowClipRect_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowClipRect.CheckedChanged
        If Me.Visible = True Then
            Form1.ShowClipRect = ShowClipRect.Checked
            Form1.PictureBox1.Refresh()
        End If
    End Sub

    Private Sub ShowBackground_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowBackground.CheckedChanged
        If Me.Visible = True Then
            Form1.ShowBackground = ShowBackground.Checked
            Form1.PictureBox1.Refresh()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Me.Visible = True Then
            ' The ShowDialog result is not tested. If the user cancels, ColorDialog1.Color still
            ' holds its earlier selection, and that color is assigned again.
            Form1.ColorDialog1.ShowDialog()
            Form1.ClipRectColor = Form1.ColorDialog1.Color
            Form1.PictureBox1.Refresh()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If Me.Visible = True Then
            ' ColorDialog2 is separate from ColorDialog1, so the background color and the clip
            ' rectangle color each keep their own last selection.
            Form1.ColorDialog2.ShowDialog()
            Form1.BackgroundColor = Form1.ColorDialog2.Color
            Form1.PictureBox1.Refresh()
        End If
    End Sub

    Private Sub OverrideBackColor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OverrideBackColor.CheckedChanged
        If Me.Visible = True Then
            Form1.OverrideBackColor = OverrideBackColor.Checked
            Form1.PictureBox1.Refresh()
        End If
    End Sub

    Private Sub ZoomFac_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZoomFac.ValueChanged
        If Me.Visible = True Then
            Form1.ZoomFac = ZoomFac.Value
            Form1.PictureBox1.Refresh()
        End If
    End Sub

    Private Sub ForceTransparency_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ForceTransparency.CheckedChanged
        If Me.Visible = True Then
            Form1.ForceTransparency = ForceTransparency.Checked
            Form1.PictureBox1.Refresh()
        End If
    End Sub

    Private Sub FontWidth_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FontWidth.ValueChanged
        ' VB's And evaluates both operands here. Both must be True: the dialog is visible and the
        ' font is not a BFW font.
        If (Me.Visible = True) And (Form1.IsBFWFont = False) Then
            Form1.CharFontWidth = FontWidth.Value
            ' Width alone is not enough. The font is loaded again from the path last chosen in
            ' OpenFileDialog1, so the new CharFontWidth takes effect before the repaint.
            Form1.LoadFontB(Form1.OpenFileDialog1.FileName)
            Form1.PictureBox1.Refresh()
        End If
    End Sub

    Private Sub FontHeight_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FontHeight.ValueChanged
        If (Me.Visible = True) And (Form1.IsBFWFont = False) Then
            Form1.CharFontHeight = FontHeight.Value
            ' As with width, the file is reloaded so that CharFontHeight is applied to the font
            ' before PictureBox1 is refreshed.
            Form1.LoadFontB(Form1.OpenFileDialog1.FileName)
            Form1.PictureBox1.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Move also fires when Load assigns Location. The position is saved even while the dialog is
    ''' hidden, so Form1 always holds the most recent coordinates.
    ''' </summary>
    Private Sub Dialog2_Move(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Move
        Form1.Dialog2X = Me.Location.X
        Form1.Dialog2Y = Me.Location.Y
    End Sub

    Private Sub IsFixedWidth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IsFixedWidth.CheckedChanged
        ' Fixed width is stored only for non-BFW fonts, matching the disabled state of the
        ' checkbox set in Load. Unlike the size handlers, it triggers no reload, only a repaint.
        If (Me.Visible = True) And (Form1.IsBFWFont = False) Then
            Form1.IsFixedWidth = IsFixedWidth.Checked
            Form1.PictureBox1.Refresh()
        End If

    End Sub
End Class
