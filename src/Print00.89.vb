' Prints the report section on seismic pull-out amounts (section 7) as text lines on either the
' printer surface or the file surface. Each quantity gets three lines: the formula, the formula
' with values substituted, and the result from the Inro arrays. Lines are placed by advancing the
' shared CurrentY by multiples of Prt.unit. Level 1 values are always printed; level 2 values
' follow only when LevelFlag is 2. Text comparison makes the "Printer" test case-insensitive.
Option Compare Text

Partial Module Print00

    Public Sub Print_10P_2_Inro(ByRef imgprt As String)

        ' Any imgprt other than "Printer" (compared case-insensitively) sends output to g_f, so a
        ' misspelled target goes to the file surface rather than failing.
        Dim X As Object
        If imgprt = "Printer" Then
            X = g_p
        Else
            X = g_f
        End If

        Dim i As Short
        With X.Graphics

            Lprint(imgprt, "7.地震動による抜出し量の算定", drwFont13, 1)

            ' Each heading moves CurrentY down 0.6 unit, and each formula block ends with a 1.2
            ' unit gap.
            CurrentY = CurrentY + Prt.unit * 0.6
            Lprint(imgprt, "  7-1 レベル１地震動", drwFont12, 1)
            CurrentY = CurrentY + Prt.unit * 0.6
            ' Index 0 selects the level 1 entries of the Inro arrays. The level 2 block below
            ' reuses the same arrays at index 1.
            i = 0
            Lprint(imgprt, "   (1) 水平方向", drwFont12, 1)
            CurrentY = CurrentY + Prt.unit * 1.2
            '(1)水平方向

            Lprint(imgprt, "δh ＝εgdh・Ｂ・10", drwFont12, 4)
            ' The second pass with Lprint2 and the smaller drwFont9 is drawn 0.1 unit higher and
            ' CurrentY is then restored, so the net advance per formula line is 0.8 unit (−0.1 +
            ' 0.1 + 0.8).
            CurrentY = CurrentY - Prt.unit * 0.1
            Lprint2(imgprt, "δh ＝εgdh・Ｂ・10", 3, drwFont12, drwFont9)
            CurrentY = CurrentY + Prt.unit * 0.1
            CurrentY = CurrentY + Prt.unit * 0.8
            ' The substituted line puts C_Size.L where the formula shows Ｂ. It must match the
            ' Lprint2 text below character for character so both passes line up.
            Psisu(imgprt, "　  ＝ " & DataFMT(Inro.εgdh(i), 6, 8, 5) & "×" & DataFMT(C_Size.L, 0, 3, 5) & "×10", drwFont12, 4)
            CurrentY = CurrentY - Prt.unit * 0.1
            Lprint2(imgprt, "　  ＝ " & DataFMT(Inro.εgdh(i), 6, 8, 5) & "×" & DataFMT(C_Size.L, 0, 3, 5) & "×10", 3, drwFont12, drwFont9)
            CurrentY = CurrentY + Prt.unit * 0.1
            CurrentY = CurrentY + Prt.unit * 0.8
            ' The result line uses DataFMTH, not DataFMT, and is not followed by a Lprint2 pass.
            Lprint(imgprt, "　  ＝ " & DataFMTH(Inro.δh(i), 3, 5, 5), drwFont12, 4)
            CurrentY = CurrentY + Prt.unit * 1.2
            '(2)鉛直方向
            Lprint(imgprt, "   (2) 鉛直方向", drwFont12, 1)
            CurrentY = CurrentY + Prt.unit * 1.2
            Lprint(imgprt, "δv ＝εgdv・Ｂ・10", drwFont12, 4)
            CurrentY = CurrentY - Prt.unit * 0.1
            Lprint2(imgprt, "δv ＝εgdv・Ｂ・10", 3, drwFont12, drwFont9)
            CurrentY = CurrentY + Prt.unit * 0.1
            CurrentY = CurrentY + Prt.unit * 0.8
            Psisu(imgprt, "　  ＝ " & DataFMT(Inro.εgdv(i), 6, 8, 5) & "×" & DataFMT(C_Size.L, 0, 3, 5) & "×10", drwFont12, 4)
            CurrentY = CurrentY - Prt.unit * 0.1
            Lprint2(imgprt, "　  ＝ " & DataFMT(Inro.εgdv(i), 6, 8, 5) & "×" & DataFMT(C_Size.L, 0, 3, 5) & "×10", 3, drwFont12, drwFont9)
            CurrentY = CurrentY + Prt.unit * 0.1
            CurrentY = CurrentY + Prt.unit * 0.8
            Lprint(imgprt, "　  ＝ " & DataFMTH(Inro.δv(i), 3, 5, 5), drwFont12, 4)


            ' Other LevelFlag values end the section after level 1, leaving CurrentY just below
            ' the level 1 vertical result.
            If LevelFlag = 2 Then
                CurrentY = CurrentY + Prt.unit * 1.2
                Lprint(imgprt, " 7-2 レベル２地震動", drwFont12, 1)
                CurrentY = CurrentY + Prt.unit * 0.6
                ' Level 2 uses the same layout and spacing as level 1, only with index 1 and the
                ' "2" labels.
                i = 1
                Lprint(imgprt, "   (1) 水平方向", drwFont12, 1)
                CurrentY = CurrentY + Prt.unit * 1.2
                '(1)水平方向
                Lprint(imgprt, "δ2h ＝εgd2h・Ｂ・10", drwFont12, 4)
                CurrentY = CurrentY - Prt.unit * 0.1
                Lprint2(imgprt, "δ2h ＝εgd2h・Ｂ・10", 3, drwFont12, drwFont9)
                CurrentY = CurrentY + Prt.unit * 0.1
                CurrentY = CurrentY + Prt.unit * 0.8
                Psisu(imgprt, "　  ＝ " & DataFMT(Inro.εgdh(i), 6, 8, 5) & "×" & DataFMT(C_Size.L, 0, 3, 5) & "×10", drwFont12, 4)
                CurrentY = CurrentY - Prt.unit * 0.1
                Lprint2(imgprt, "　  ＝ " & DataFMT(Inro.εgdh(i), 6, 8, 5) & "×" & DataFMT(C_Size.L, 0, 3, 5) & "×10", 3, drwFont12, drwFont9)
                CurrentY = CurrentY + Prt.unit * 0.1
                CurrentY = CurrentY + Prt.unit * 0.8
                Lprint(imgprt, "　  ＝ " & DataFMTH(Inro.δh(i), 3, 5, 5), drwFont12, 4)
                CurrentY = CurrentY + Prt.unit * 1.2
                '(2)鉛直方向
                Lprint(imgprt, "   (2) 鉛直方向", drwFont12, 1)
                CurrentY = CurrentY + Prt.unit * 1.2
                Lprint(imgprt, "δ2v ＝εgd2v・Ｂ・10", drwFont12, 4)
                CurrentY = CurrentY - Prt.unit * 0.1
                Lprint2(imgprt, "δ2v ＝εgd2v・Ｂ・10", 3, drwFont12, drwFont9)
                CurrentY = CurrentY + Prt.unit * 0.1
                CurrentY = CurrentY + Prt.unit * 0.8
                Psisu(imgprt, "　  ＝ " & DataFMT(Inro.εgdv(i), 6, 8, 5) & "×" & DataFMT(C_Size.L, 0, 3, 5) & "×10", drwFont12, 4)
                CurrentY = CurrentY - Prt.unit * 0.1
                Lprint2(imgprt, "　  ＝ " & DataFMT(Inro.εgdv(i), 6, 8, 5) & "×" & DataFMT(C_Size.L, 0, 3, 5) & "×10", 3, drwFont12, drwFont9)
                CurrentY = CurrentY + Prt.unit * 0.1
                CurrentY = CurrentY + Prt.unit * 0.8
                Lprint(imgprt, "　  ＝ " & DataFMTH(Inro.δv(i), 3, 5, 5), drwFont12, 4)

            End If
        End With
    End Sub

End Module
