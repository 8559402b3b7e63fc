' Draws a vertical chain of dimensions onto the printer or figure surface using the module's g_p
' or g_f object. First it draws a horizontal extension line at each of the num+1 heights in Ypos,
' running toward Xpos(1). Then, for each of the num gaps, it centres the label Buf(i) on the gap.
' It draws a vertical dimension line at Xpos(0) with two-stroke arrowheads, placed inside the gap
' when the text fits and outside it when it does not.
Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module Print00
	
	
	'--------------------------------------------------------------------------------
	'    寸法線等外部サブルーチン
	'
	'       機能：
	'       入力：imgPrt = "Printer" or "Figure" of =頭̌ܲĵ
	'             num    = 
	'             Buf    := 
	'             Xpos   := 
	'             Ypos   := 
	'             flag   = "0"        = 坮ʗL
	'                      "1"        = 坮ʑ
	'                      "2"        = ʎ{̗p
	'    出力：
	'       備考：
	'--------------------------------------------------------------------------------
	Public Sub Dmline_H(ByVal imgPrt As String, ByRef num As Short, ByRef Buf() As String, ByRef Xpos() As Double, ByRef Ypos() As Double, ByRef flag As Short)
		Dim g As Object
		Dim i As Short
		Dim dPen As Pen
		Dim ret As SizeF
		Dim ret1 As SizeF
		Dim xx1, xx2, yy1, yy2 As Integer
        Dim Chg As Short
		
		ret = New SizeF()
		ret1 = New SizeF()
        dPen = New Pen(Brushes.Black)

		If imgPrt = "Printer" Then
			g = g_p
		Else
			g = g_f
		End If

		With g.Graphics
            ' Chg only shifts where each extension line starts, 0.1 unit to one side of Xpos(0).
            ' The arrow wings below use both +Chg and -Chg, so they look the same for every flag.
            If flag <> 0 Then
                Chg = 1
            Else
                Chg = -1
            End If

			' The loop runs to num inclusive, so Ypos must hold at least num+1 entries. For
			' example, num = 2 draws three extension lines.
			For i = 0 To num
				'--- ( YԐU )
				xx1 = Xpos(0) + Chg * Define.Prt.unit * 0.1
				yy1 = Ypos(i)
				xx2 = Xpos(1)
				yy2 = Ypos(i)
				.DrawLine(dPen, xx1, yy1, xx2, yy2)
			Next 

			' The loop stops at num-1 because each gap reads both Ypos(i) and Ypos(i+1).
			For i = 0 To num - 1
				'--- ()sɋ(YԐUɑ΂)̏gєH̕шʒu菭 ( YTCYŶ݌v )
				ret = .MeasureString(Buf(i), drwFont9)
				' For flag 2 the label sits wholly above the gap's midpoint, leaving room for the
				' second line drawn below it. For other flags the label is vertically centred on
				' the midpoint.
				If flag = 2 Then
					CurrentY = Ypos(i) + Math.Abs(Ypos(i + 1) - Ypos(i)) / 2 - ret.Height
				Else
					CurrentY = Ypos(i) + Math.Abs(Ypos(i + 1) - Ypos(i)) / 2 - ret.Height / 2
				End If
                ' With flag 0 the text ends at Xpos(0), to the left of the dimension line;
                ' otherwise it starts at Xpos(0).
                If flag = 0 Then
                    CurrentX = Xpos(0) - ret.Width
                Else
                    CurrentX = Xpos(0)
                End If
				.DrawString(Buf(i), drwFont9, Brushes.Black, CurrentX, CurrentY)
				
				If flag = 2 Then
					' The second text for gap i is taken from Buf(i + num), so flag 2 needs at
					' least 2*num strings. It is drawn just below the midpoint and centred under
					' the first label.
					ret1 = .MeasureString(Buf(i + num), drwFont9)
					CurrentY = Ypos(i) + Math.Abs(Ypos(i + 1) - Ypos(i)) / 2
                    CurrentX = Xpos(0) + ret.Width / 2 - ret1.Width / 2
                    .DrawString(Buf(i + num), drwFont9, Brushes.Black, CurrentX, CurrentY)
				End If
				'--- ݏ
				If ret.Height < Math.Abs(Ypos(i + 1) - Ypos(i)) Then
                    ' Coordinates are Integer, so the Double results from Define.Prt.unit are
                    ' rounded when they are assigned.
                    xx1 = Xpos(0)
                    yy1 = Ypos(i)
                    xx2 = Xpos(0)
                    yy2 = Ypos(i + 1)
                    g.Graphics.DrawLine(dPen, xx1, yy1, xx2, yy2)

                    xx1 = Xpos(0)
                    yy1 = Ypos(i)
                    xx2 = xx1 - 0.1 * Chg * Define.Prt.unit
                    yy2 = yy1 + 0.2 * Define.Prt.unit
                    g.Graphics.DrawLine(dPen, xx1, yy1, xx2, yy2)

                    xx1 = Xpos(0)
                    yy1 = Ypos(i)
                    xx2 = xx1 + 0.1 * Chg * Define.Prt.unit
                    yy2 = yy1 + 0.2 * Define.Prt.unit
                    g.Graphics.DrawLine(dPen, xx1, yy1, xx2, yy2)

                    xx1 = Xpos(0)
                    yy1 = Ypos(i + 1)
                    xx2 = xx1 - 0.1 * Chg * Define.Prt.unit
                    yy2 = yy1 - 0.2 * Define.Prt.unit
                    g.Graphics.DrawLine(dPen, xx1, yy1, xx2, yy2)

                    xx1 = Xpos(0)
                    yy1 = Ypos(i + 1)
                    xx2 = xx1 + 0.1 * Chg * Define.Prt.unit
                    yy2 = yy1 - 0.2 * Define.Prt.unit
                    g.Graphics.DrawLine(dPen, xx1, yy1, xx2, yy2)
                Else
                    ' When the gap is too small, no line is drawn between the extension lines.
                    ' Instead, a stub of 0.5 unit runs outward beyond each extension line.
                    xx1 = Xpos(0)
                    yy1 = Ypos(i)
                    xx2 = xx1 + 0
                    yy2 = yy1 - Define.Prt.unit * 0.5
                    g.Graphics.DrawLine(dPen, xx1, yy1, xx2, yy2)

                    xx1 = Xpos(0)
                    yy1 = Ypos(i + 1)
                    xx2 = xx1 + 0
                    yy2 = yy1 + Define.Prt.unit * 0.5
                    g.Graphics.DrawLine(dPen, xx1, yy1, xx2, yy2)

                    ' Here the wings point away from the gap, so the arrows face inward toward the
                    ' extension lines.
                    xx1 = Xpos(0)
                    yy1 = Ypos(i)
                    xx2 = xx1 - 0.1 * Chg * Define.Prt.unit
                    yy2 = yy1 - 0.2 * Define.Prt.unit
                    g.Graphics.DrawLine(dPen, xx1, yy1, xx2, yy2)

                    xx1 = Xpos(0)
                    yy1 = Ypos(i)
                    xx2 = xx1 + 0.1 * Chg * Define.Prt.unit
                    yy2 = yy1 - 0.2 * Define.Prt.unit
                    g.Graphics.DrawLine(dPen, xx1, yy1, xx2, yy2)

                    xx1 = Xpos(0)
                    yy1 = Ypos(i + 1)
                    xx2 = xx1 - 0.1 * Chg * Define.Prt.unit
                    yy2 = yy1 + 0.2 * Define.Prt.unit
                    g.Graphics.DrawLine(dPen, xx1, yy1, xx2, yy2)

                    xx1 = Xpos(0)
                    yy1 = Ypos(i + 1)
                    xx2 = xx1 + 0.1 * Chg * Define.Prt.unit
                    yy2 = yy1 + 0.2 * Define.Prt.unit
                    g.Graphics.DrawLine(dPen, xx1, yy1, xx2, yy2)
                End If
            Next
		End With
		' Only the pen is released here; the graphics object belongs to g_p or g_f.
		dPen.Dispose()

    End Sub
End Module
