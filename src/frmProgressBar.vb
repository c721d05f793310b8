''' <summary>
''' Configures the circular progress bar cpBar when the form loads: it sets animation, colors,
''' widths and fonts, centers the bar's fixed 240 by 222 size in the client area, and shows a fixed
''' value of 90.
''' </summary>
Public Class frmProgressBar
    Private Sub ProgressBar_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' With no anchor, WinForms keeps the control at its relative position when the form
        ' resizes.
        cpBar.Anchor = AnchorStyles.None
        cpBar.AnimationFunction = WinFormAnimation.KnownAnimationFunctions.Linear
        cpBar.AnimationSpeed = 500
        cpBar.BackColor = System.Drawing.Color.Transparent
        cpBar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        cpBar.InnerColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(158, Byte), Integer))
        cpBar.InnerMargin = -1
        cpBar.InnerWidth = -1
        ' This centers the bar with integer division, using the size set below. For a 400 by 300
        ' client area the result is (80, 39). Both must change together.
        cpBar.Location = New System.Drawing.Point((Me.ClientSize.Width - 240) \ 2, (Me.ClientSize.Height - 222) \ 2)
        cpBar.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        cpBar.MarqueeAnimationSpeed = 2000
        cpBar.OuterColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(158, Byte), Integer))
        cpBar.OuterMargin = -15
        cpBar.OuterWidth = 8
        cpBar.ProgressColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(175, Byte), Integer), CType(CType(115, Byte), Integer))
        cpBar.ProgressWidth = 14
        cpBar.SecondaryFont = New System.Drawing.Font("Microsoft Sans Serif", 4.125!)
        cpBar.Size = New System.Drawing.Size(240, 222)
        cpBar.StartAngle = 270
        cpBar.SubscriptColor = System.Drawing.Color.Gray
        cpBar.SubscriptMargin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        cpBar.SubscriptText = ""
        cpBar.SuperscriptColor = System.Drawing.Color.Gray
        cpBar.SuperscriptMargin = New System.Windows.Forms.Padding(0, 0, 0, 0)
        cpBar.SuperscriptText = ""
        cpBar.TabIndex = 10
        ' Text and Value are both fixed at 90 and must be kept in step.
        cpBar.Text = "90"
        cpBar.TextMargin = New System.Windows.Forms.Padding(3, 5, 0, 0)
        cpBar.Value = 90


    End Sub
End Class
