' Sizes this form to the lower-right corner of the primary screen and draws a scaled cross-section
' into a bitmap, which it then shows in PctSantei. All the work happens in the Load handler.
' Unless Calcflag is set, it first derives the outer dimensions in P_Size and copies every length
' into C_Size divided by 1000. It then draws the outer rectangle and one or two chamfered inner
' outlines, depending on P_Size.Kata. Last, it marks each point listed in PCXY_disp with a small
' circle.
Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Friend Class frmSantei
	Inherits System.Windows.Forms.Form
	
	Private Sub frmSantei_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.BackColor = System.Drawing.ColorTranslator.FromOle(VB.RGB(215, 235, 255))
		
		Dim maxHigh As Double
		Dim VNum(5) As Double
        Dim Cdsp As System.Drawing.Bitmap
        Dim px As Double
        Dim g As System.Drawing.Graphics
		Dim no1 As Short
		Dim I As Short
		Dim H_Cent As Double
        Dim V_Cent As Double
        Dim MyPen As System.Drawing.Pen
		Dim yx, yy As Integer
        Dim zx, zy As Integer

        Dim SVal(5) As Double
        Dim StData(5) As String

        ' Any failing statement is skipped and the handler carries on. A zero Ho makes maxHigh
        ' infinite, for example, so CInt overflows and that coordinate keeps its previous value,
        ' but the bitmap is still assigned at the end.
        On Error Resume Next
        ' The form takes 40% of the screen width and 60% of its height, with its right and bottom
        ' edges on the screen edge. A 1920x1080 screen gives 768x648 at (1152, 432).
        Me.Width = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width * 0.4
        Me.Height = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height * 0.6
        Me.Left = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width - Me.Width
        Me.Top = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height - Me.Height

        ' The picture box fills the client area, so the bitmap created next matches its size
        ' exactly.
        PctSantei.Height = Me.ClientRectangle.Height
        PctSantei.Width = Me.ClientRectangle.Width

        Cdsp = New System.Drawing.Bitmap(PctSantei.Width, PctSantei.Height)
        g = System.Drawing.Graphics.FromImage(Cdsp)

        MyPen = New System.Drawing.Pen(Color.Black)
        MyPen.Width = 1

		H_Cent = PctSantei.Width / 2
		V_Cent = PctSantei.Height / 2

        ' px is the pixel length given to the larger of Ho and Bo. It is taken from the width
        ' only, even when height governs the scale.
        px = (PctSantei.Width * 3) / 4

        '各値の計算
        If Calcflag = False Then
            ' Kata = 1 means one opening with a wall T3 on each side. Any other value means two
            ' openings Bi1 and Bi2 split by T4, with outer walls T3 and T5. With Bi1=2000,
            ' Bi2=1500, T3=300, T4=250 and T5=300 this gives Bo=4350 and Bi=3750.
            If P_Size.Kata = 1 Then
                P_Size.Bo = P_Size.Bi + P_Size.T3 * 2
            Else
                P_Size.Bo = P_Size.Bi1 + P_Size.Bi2 + P_Size.T3 + P_Size.T4 + P_Size.T5
                P_Size.Bi = P_Size.Bi1 + P_Size.Bi2 + P_Size.T4
                C_Size.T4 = P_Size.T4 / 1000#
                C_Size.T5 = P_Size.T5 / 1000#
                C_Size.Bi1 = P_Size.Bi1 / 1000#
                C_Size.Bi2 = P_Size.Bi2 / 1000#
                C_Size.T4 = P_Size.T4 / 1000#
                C_Size.T5 = P_Size.T5 / 1000#
            End If

            ' The height is built the same way for both shapes: the inner height plus the top and
            ' bottom thicknesses.
            P_Size.Ho = P_Size.Hi + P_Size.T1 + P_Size.T2

            C_Size.Bi = P_Size.Bi / 1000#
            C_Size.Hi = P_Size.Hi / 1000#
            C_Size.L = P_Size.L / 1000#
            C_Size.T1 = P_Size.T1 / 1000#
            C_Size.T2 = P_Size.T2 / 1000#
            C_Size.T3 = P_Size.T3 / 1000#
            C_Size.C = P_Size.C / 1000#
            C_Size.Bo = P_Size.Bo / 1000#
            C_Size.Ho = P_Size.Ho / 1000#
            ' H1 is copied without the /1000 scaling that every other member receives.
            C_Size.H1 = P_Size.H1
        End If
        '柱幅を基準に縮尺（px)/C_Size.Boに
        maxHigh = px / C_Size.Ho
        ' The scale is set so the larger outer dimension spans px. With a 600-pixel-wide box,
        ' px=450, and Bo=4.35, Ho=3.0 gives about 103.4 pixels per unit.
        If C_Size.Ho < C_Size.Bo Then maxHigh = px / C_Size.Bo

        'フォントを設定するのポイントを少し大きく
        PctSantei.Font = VB6.FontChangeSize(PctSantei.Font, 10.5)

        ' The outer rectangle is centred on the picture box centre.
        yx = CInt(H_Cent - ((C_Size.Bo / 2) * maxHigh))
        yy = CInt(V_Cent - ((C_Size.Ho / 2) * maxHigh))
        zx = CInt(C_Size.Bo * maxHigh)
        zy = CInt(C_Size.Ho * maxHigh)

        g.DrawRectangle(MyPen, yx, yy, zx, zy)

        ' The opening is traced as eight chained segments, each starting where the last ended. The
        ' order is: top-left chamfer, top edge, top-right chamfer, right side, bottom-right
        ' chamfer, bottom edge, bottom-left chamfer and left side. The start lies C below the
        ' inner top face, so the corners are cut at 45 degrees.
        If P_Size.Kata = 1 Then
            yx = CInt(H_Cent - ((C_Size.Bi / 2) * maxHigh))
            yy = CInt(V_Cent - ((C_Size.Ho / 2 - C_Size.T1 - C_Size.C) * maxHigh))
            zx = CInt(yx + C_Size.C * maxHigh)
            zy = CInt(yy - C_Size.C * maxHigh)
            g.DrawLine(MyPen, yx, yy, zx, zy)

            yx = zx
            yy = zy
            zx = CInt(yx + (C_Size.Bi - C_Size.C * 2) * maxHigh)
            zy = CInt(yy + 0)
            g.DrawLine(MyPen, yx, yy, zx, zy)

            yx = zx
            yy = zy
            zx = CInt(yx + C_Size.C * maxHigh)
            zy = CInt(yy + C_Size.C * maxHigh)
            g.DrawLine(MyPen, yx, yy, zx, zy)

            yx = zx
            yy = zy
            zx = CInt(yx + 0)
            zy = CInt(yy + (C_Size.Hi - C_Size.C - C_Size.C) * maxHigh)
            g.DrawLine(MyPen, yx, yy, zx, zy)

            yx = zx
            yy = zy
            zx = CInt(yx + (-C_Size.C) * maxHigh)
            zy = CInt(yy + C_Size.C * maxHigh)
            g.DrawLine(MyPen, yx, yy, zx, zy)

            yx = zx
            yy = zy
            zx = CInt(yx + (-(C_Size.Bi - C_Size.C * 2)) * maxHigh)
            zy = CInt(yy + 0)
            g.DrawLine(MyPen, yx, yy, zx, zy)

            yx = zx
            yy = zy
            zx = CInt(yx + (-C_Size.C) * maxHigh)
            zy = CInt(yy + (-C_Size.C) * maxHigh)
            g.DrawLine(MyPen, yx, yy, zx, zy)

            yx = zx
            yy = zy
            zx = CInt(yx + 0)
            zy = CInt(yy + (-(C_Size.Hi - C_Size.C - C_Size.C)) * maxHigh)
            g.DrawLine(MyPen, yx, yy, zx, zy)

        Else
            '**************************************************************************
            yx = CInt(H_Cent - ((C_Size.Bo / 2 - C_Size.T3) * maxHigh))
            ' The left opening starts at the inner face of the T3 wall and follows the same path
            ' with width Bi1.
            yy = CInt(V_Cent - ((C_Size.Ho / 2 - C_Size.T1 - C_Size.C) * maxHigh))
            zx = CInt(yx + C_Size.C * maxHigh)
            zy = CInt(yy - C_Size.C * maxHigh)
            g.DrawLine(MyPen, yx, yy, zx, zy)

            yx = zx
            yy = zy
            zx = CInt(yx + (C_Size.Bi1 - C_Size.C * 2) * maxHigh)
            zy = CInt(yy + 0)
            g.DrawLine(MyPen, yx, yy, zx, zy)

            yx = zx
            yy = zy
            zx = CInt(yx + C_Size.C * maxHigh)
            zy = CInt(yy + C_Size.C * maxHigh)
            g.DrawLine(MyPen, yx, yy, zx, zy)

            yx = zx
            yy = zy
            zx = CInt(yx + 0)
            zy = CInt(yy + (C_Size.Hi - C_Size.C - C_Size.C) * maxHigh)
            g.DrawLine(MyPen, yx, yy, zx, zy)

            yx = zx
            yy = zy
            zx = CInt(yx + (-C_Size.C) * maxHigh)
            zy = CInt(yy + C_Size.C * maxHigh)
            g.DrawLine(MyPen, yx, yy, zx, zy)

            yx = zx
            yy = zy
            zx = CInt(yx + (-(C_Size.Bi1 - C_Size.C * 2)) * maxHigh)
            zy = CInt(yy + 0)
            g.DrawLine(MyPen, yx, yy, zx, zy)

            yx = zx
            yy = zy
            zx = CInt(yx + (-C_Size.C) * maxHigh)
            zy = CInt(yy + (-C_Size.C) * maxHigh)
            g.DrawLine(MyPen, yx, yy, zx, zy)

            yx = zx
            yy = zy
            zx = CInt(yx + 0)
            zy = CInt(yy + (-(C_Size.Hi - C_Size.C - C_Size.C)) * maxHigh)
            g.DrawLine(MyPen, yx, yy, zx, zy)

            '**************************************************************************
            yx = CInt(H_Cent + ((C_Size.Bo / 2 - C_Size.T5) * maxHigh))
            ' The right opening mirrors the left one. It starts T5 in from the right outer face
            ' and runs counter-clockwise with width Bi2. This leaves a gap of exactly T4 between
            ' the two openings, matching the Bo formula.
            yy = CInt(V_Cent - ((C_Size.Ho / 2 - C_Size.T1 - C_Size.C) * maxHigh))
            zx = CInt(yx + (-C_Size.C) * maxHigh)
            zy = CInt(yy + (-C_Size.C) * maxHigh)
            g.DrawLine(MyPen, yx, yy, zx, zy)

            yx = zx
            yy = zy
            zx = CInt(yx + (-(C_Size.Bi2 - C_Size.C * 2)) * maxHigh)
            zy = CInt(yy + 0)
            g.DrawLine(MyPen, yx, yy, zx, zy)

            yx = zx
            yy = zy
            zx = CInt(yx + (-C_Size.C) * maxHigh)
            zy = CInt(yy + C_Size.C * maxHigh)
            g.DrawLine(MyPen, yx, yy, zx, zy)

            yx = zx
            yy = zy
            zx = CInt(yx + 0)
            zy = CInt(yy + (C_Size.Hi - C_Size.C - C_Size.C) * maxHigh)
            g.DrawLine(MyPen, yx, yy, zx, zy)

            yx = zx
            yy = zy
            zx = CInt(yx + C_Size.C * maxHigh)
            zy = CInt(yy + C_Size.C * maxHigh)
            g.DrawLine(MyPen, yx, yy, zx, zy)

            yx = zx
            yy = zy
            zx = CInt(yx + (C_Size.Bi2 - C_Size.C * 2) * maxHigh)
            zy = CInt(yy + 0)
            g.DrawLine(MyPen, yx, yy, zx, zy)

            yx = zx
            yy = zy
            zx = CInt(yx + C_Size.C * maxHigh)
            zy = CInt(yy + (-C_Size.C) * maxHigh)
            g.DrawLine(MyPen, yx, yy, zx, zy)

            yx = zx
            yy = zy
            zx = CInt(yx + 0)
            zy = CInt(yy + (-(C_Size.Hi - C_Size.C - C_Size.C)) * maxHigh)
            g.DrawLine(MyPen, yx, yy, zx, zy)
        End If


        ' For each of the Ydisp_Cnt rows, D(0) is the height measured up from the outer bottom.
        ' D(1) to D(X_Cnt) are distances from the outer left face. They are scaled by maxHigh like
        ' the C_Size values, and the -3 centres each 6-pixel circle on its point.
        For no1 = 0 To Ydisp_Cnt - 1
            For I = 1 To PCXY_disp(no1).X_Cnt
                yx = CInt(H_Cent - ((C_Size.Bo / 2 - PCXY_disp(no1).D(I)) * maxHigh) - 3)
                yy = CInt(V_Cent + ((C_Size.Ho / 2 - PCXY_disp(no1).D(0)) * maxHigh) - 3)
                g.DrawEllipse(MyPen, yx, yy, 6, 6)
            Next I
        Next no1

' This label is reached only by falling through. The pen and graphics are released before the
' finished bitmap is handed to the picture box.
PctSantei_EXIT:
        MyPen.Dispose()
        g.Dispose()
        PctSantei.Image = Cdsp

        Exit Sub

    End Sub

	
	Sub mnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExit.Click
		' Closing the form discards the drawing, and it is rebuilt on the next load.
		Me.Close()
	End Sub
End Class
