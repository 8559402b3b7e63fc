' Holds the program's shared state as module-level variables and structures, together with the
' routines that seed, reset and derive it. SysDataSet fills the fixed reference tables (soil
' classes, steel grades, round-bar diameters and areas, concrete grades, material rows) and
' InputDatainit resets every input structure to defaults; InputDatainit copies PC_def.Ep from the
' steel table, so that value is 200000 only when SysDataSet has run first. Calcdata_Chang turns
' the entered P_Size and PCXY_data into derived dimensions, the scaled copy C_Size and the merged
' diameter tables in SpS, then calls PCData_set to copy the chosen steel's values. haiti lays out
' coordinate rows from P_Size, and SelectMenu reads the flags to enable StartMain menus and set
' the printed page range. Option Compare Text makes string equality here, such as the kata_hantei
' test and the steel-key match, compare as text, so letter case is ignored.
Option Compare Text
Option Strict Off
Option Explicit On
Module Define
    '***** 定数定義 *****
    Public Const Version = 2.0001
    ''' <summary>
    ''' Compared with kata_IB at the end of SelectMenu; when they are equal the system-summary help
    ''' menu item is disabled.
    ''' </summary>
    Public kata_hantei As String
    Public Const kata_KATOU As String = "KATOU"
    Public Const kata_IB As String = "IB"


    ''' <summary>
    ''' haiti uses PAI / 4, so Math.Cos(PAI / 4) is about 0.7071 there.
    ''' </summary>
    Public Const PAI = 3.14159265358979
    Public Const SI As Single = 10  'プリント　改行カウンター
    Public Const G_data = 9.8
    Public Const InputErr = "正しいデータを入力してください。"
    Public Const InputKei As String = "入力された径が登録されていません。"
    '******** ビュープリンター用 ***********
    Public printflag As Short
    '**************************************
    '**********   印刷用定数   **************
    Public PageCount As Short
        '***** 基本データ入力用変数定義 *****
    Public LevelFlag As Short '0=ﾚﾍﾞﾙ2      1=ﾚﾍﾞﾙ3

    ''' <summary>
    ''' SelectMenu reads only the value 1: it then adds result pages and, together with Ekijo = 1,
    ''' lets mnuSyusa be enabled.
    ''' </summary>
    Public LiquidFlag As Short  '  0=計算式  液　1=未入力     * 2004.2.10
    Public LiquidType As Short  ' 0=内陸      1=海岸     '    * 2004.2.10

    ''' <summary>
    ''' Declared with three elements, but only indices 0 and 1 are used here: InputDatainit resets
    ''' them to 0, and SelectMenu adds one page (two when LevelFlag is not 1) when both are 1.
    ''' </summary>
    Public Liquidlist(2) As Short ' 0=内陸　　　1=海陸     '    * 2004.2.10


    ''' <summary>
    ''' KyokuFlag, KozoFlag and ManFlag are tested against 1 in SelectMenu, each adding result pages
    ''' only while Ekijo is 1.
    ''' </summary>
    Public KyokuFlag As Short '0=未入力  入力済み=1
    Public KozoFlag As Short    ' 0=未入力      * 2004.2.10
    Public ManFlag As Short '0=未入力   入力済み=1
    Public RyudoFlag As Short ' * 2004.2.10
    ''' <summary>
    ''' Besides adding two result pages, a value of 1 together with Ekijo = 1 enables mnuTiban in
    ''' SelectMenu.
    ''' </summary>
    Public TibanFlag As Short  '0=地盤及び埋戻し土のデータ未入力    入力=1
    Public α As Double  '改良幅の変数定義
    Public Tiban_Renamed As Short '地盤及び埋戻し土データ=0　地盤データのみ=1
    Public Eki_cnt As Short '0=判定　1=入力　　' ADD 2012/9/5
    ''' <summary>
    ''' Every optional page increment in SelectMenu, and the enabling of mnuTiban and mnuSyusa, sits
    ''' inside a test for Ekijo = 1.
    ''' </summary>
    Public Ekijo As Short '0=ﾚﾍﾞﾙ2は砂利入液状及び流動化　　1=ﾚﾍﾞﾙ2は全てを入力
    Public TugiteType As Short 'ﾚﾍﾞﾙ2の接合方の選択
    '**** 型と材料の選択変数宣言 ***
    Public P_Size As KutaiSize ' 施設の型
    Public C_Size As KutaiSize ' 基本設計用の型

    Public SysGomu_cnt As Short  '可とう管の数
    Public SysSo_Cnt As Short   '５種の層のカウンタ
    '**** 流動化の数詞変数定義　（P156)   *****
    Public Inro As t_inro
    Public So_cnt As Short
    Public HSo_cnt As Short

    '**** 単位定義 ****
    Public Tani As Short
    ''' <summary>
    ''' SelectMenu treats only the value 1 as finished: it then enables the result and print menus
    ''' and recomputes EndPage; any other value disables them and leaves EndPage as it was.
    ''' </summary>
    Public Calcflag As Short                   ' 計算終了フラグ（0=未選択　1=計算終　2=データ更新)
    Public Pagefmt As Short              '印刷形式（0=設計業務 1=工事仕様)
    Public Sikifmt As Short              '数量表を印刷するか否か（0=未印刷 1=印刷）
    Public S_data As Sou                                     '地下水位以上――本施設の層
    Public HS_data As Sou                                    '地下水位以上――基本設計用の層
    Public T_data As Tiban                                    '地盤データの個所数

    '２つのフラグを追加
    '１つは組み合わせ計算のときの計算・繰り返し計算フラグ
    '１つは組み合わせ計算のときの水平の計画変位　　　　20050117
    Public Calcflag_l As Short

    ''' <summary>
    ''' SysDataSet sets this to 16, and it bounds the loops over SYS_PC_Renamed in SysDataSet and
    ''' PCData_set.
    ''' </summary>
    Public SYSPC_Cnt As Short                         ' 分類データのセットアップ数
    Public DispPC_Cnt As Short
    Public SysKei_Cnt As Short
    Public DispKei_Cnt As Short

    Public SYSMaru_cnt As Short
    Public DispMaru_cnt As Short

    '***** 鋼材の選択　（P156)   *****
    Public Ep As Double                              ' PC鋼棒の弾性係数
    Public SysB_s As Double
    Public Kouji As String                   '工事名
    Public KoujiNo As String             '工事番号
    Public Syaname As String                  '社名

    Public Prt As Printout                         ' プリントアウト構造体

    Public Zai As ZaiData

    '***** 円周方向圧縮材の選択　（P156)   *****
    Public SYSCON_CNT As Short
    ''' <summary>
    ''' The selected steel: PCSYU, Biko and Kei identify it, and PCData_set fills Index, AP, the
    ''' strength values and Ep from the reference tables.
    ''' </summary>
    Public PC_def As PCDeta

    '****** データカウント ***********
    Public Ydata_Cnt As Short
    Public Ydisp_Cnt As Short
    Public Gosei As TokaGosei

    '********地震時計算********
    Public Keisu As t_Keisu
    ''' <summary>
    ''' Four entries. Calcdata_Chang fills SpS(0) with the distinct diameters of all PCXY_data rows
    ''' in ascending order and how often each occurs, and SpS(1) with the first value and the count
    ''' of each row.
    ''' </summary>
    Public SpS(3) As SpinSpring
    Public Ryucnt As Short

    '管敷設面載荷用
    Public SysZai_Renamed(4) As SysZai
    Public SoData(20) As SysSo
    Public C_data(20) As Cyujo
    Public H_data(20) As Cyujo
    ''' <summary>
    ''' SelectMenu needs indices 0, 1 and 2 all equal to 1 before it enables calculation; indices 3
    ''' and 4 are tested only inside the LiquidFlag, ManFlag and RyudoFlag branch.
    ''' </summary>
    Public Jflag(4) As Short
    ''' <summary>
    ''' Both entries must be 1 before SelectMenu enables calculation for any Kozo other than 2.
    ''' </summary>
    Public PCFlag(2) As Short
    ''' <summary>
    ''' 21 slots, of which SysDataSet fills 0 to 15: entries 0 to 3 are round bars with Kei and AP
    ''' of 0, entries 4 to 15 carry their own Kei and AP.
    ''' </summary>
    Public SYS_PC_Renamed(20) As SYS_PC
    Public SYS_Disp(20) As SYS_PC
    Public SV_PC(20) As SYS_PC
    ''' <summary>
    ''' SYSKei and SysAP are parallel tables: SysAP(k) is the area for diameter SYSKei(k), which
    ''' PCData_set uses for round bars.
    ''' </summary>
    Public SYSKei(20) As Double
    Public DispKei(20) As Double
    Public SVKei(20) As Double
    Public DispAP(20) As Double
    Public SysAP(20) As Double
    Public SySCon(5) As T_SySCon
    ''' <summary>
    ''' Rows of steel positions: X_Cnt values stored from D(1) upward, with D(0) copied per row into
    ''' SpS(1) by Calcdata_Chang; InputDatainit resets rows 0 to 35.
    ''' </summary>
    Public PCXY_data(36) As PC_XY
    Public PCXY_disp(36) As PC_XY
    Public Jisin_Renamed(2) As Jisin
    ''' <summary>
    ''' These three-element arrays, from φ3h down to E4v, are declared here but not read or written
    ''' anywhere in this module.
    ''' </summary>
    Public φ3h(2) As Double
    Public φ4h(2) As Double
    Public φ3v(2) As Double
    Public φ4v(2) As Double
    Public Δh(2) As Double
    Public Δv(2) As Double
    Public βh(2) As Double
    Public βv(2) As Double
    Public F1h(2) As Double
    Public F2h(2) As Double
    Public F3h(2) As Double
    Public F4h(2) As Double
    Public F5h(2) As Double
    Public F1v(2) As Double
    Public F2v(2) As Double
    Public F3v(2) As Double
    Public F4v(2) As Double
    Public F5v(2) As Double
    Public C1h(2) As Double
    Public C2h(2) As Double
    Public C3h(2) As Double
    Public C4h(2) As Double
    Public E1h(2) As Double
    Public E2h(2) As Double
    Public E3h(2) As Double
    Public E4h(2) As Double
    Public C1v(2) As Double
    Public C2v(2) As Double
    Public C3v(2) As Double
    Public C4v(2) As Double
    Public E1v(2) As Double
    Public E2v(2) As Double
    Public E3v(2) As Double
    Public E4v(2) As Double


    ''変状定義
    Public Structure t_inro
        ''' <summary>
        ''' VBFixedArray only records a length for fixed-size file records; each array stays Nothing
        ''' until Initialize runs, so Initialize must come before any element is touched.
        ''' </summary>
        <VBFixedArray(2)> Public δa_s() As Double
        <VBFixedArray(2)> Public δa() As Double
        <VBFixedArray(2)> Public θha_rad() As Double
        <VBFixedArray(2)> Public θva_rad() As Double

        ''' <summary>
        ''' Two-dimensional with 4 by 3 elements; InputDatainit zeroes rows 0 to 2 in columns 0 and
        ''' 1.
        ''' </summary>
        <VBFixedArray(3, 2)> Public θha(,) As Short
        <VBFixedArray(3, 2)> Public θva(,) As Short


        <VBFixedArray(2)> Public εgdh() As Double
        <VBFixedArray(2)> Public δh() As Double
        <VBFixedArray(2)> Public θh_rad() As Double

        <VBFixedArray(3, 2)> Public θh(,) As Short


        <VBFixedArray(2)> Public εgdv() As Double
        <VBFixedArray(2)> Public δv() As Double
        <VBFixedArray(2)> Public θv_rad() As Double

        <VBFixedArray(3, 2)> Public θv(,) As Short
        ''' <summary>
        ''' Each ReDim replaces the array with a new zero-filled one, so calling Initialize again
        ''' discards any earlier values.
        ''' </summary>
        Public Sub Initialize()
            ReDim δa_s(2)
            ReDim δa(2)
            ReDim θha_rad(2)
            ReDim θva_rad(2)
            ReDim θha(3, 2)
            ReDim θva(3, 2)
            ReDim εgdh(2)
            ReDim δh(2)
            ReDim θh_rad(2)
            ReDim θh(3, 2)
            ReDim εgdv(2)
            ReDim δv(2)
            ReDim θv_rad(2)
            ReDim θv(3, 2)
        End Sub
    End Structure

    '　型と材料の選択構造体宣言（フ゜ロシ゛ェクトブラウザのclasesに全てあり　P156)
    '　地震時計算用構造体――――――――――――――――――――――――――
    Public Structure Cyujo
        ''' <summary>
        ''' C_data and H_data are arrays of 21 of these; InputDatainit resets all 21 entries of
        ''' C_data.
        ''' </summary>
        Public Index As Short
        Public Skbun As String
        Public SC As String
        Public n As Double
        Public rt1 As Double
        Public rt2 As Double
        Public rt2_d As Double
        Public FC As Double
        Public D_50 As Double
        Public D_10 As Double
        Public h As Double
        Public Vs As Double
        Public Tg As Double
        Public T_Syu As Double
        <VBFixedArray(2)> Public Jiquid() As Short
        <VBFixedArray(2)> Public FL() As Double
        <VBFixedArray(2)> Public FL_C() As Double
        <VBFixedArray(2)> Public R() As Double
        <VBFixedArray(2)> Public L() As Double
        <VBFixedArray(2)> Public Cw() As Double
        Public RL As Double
        <VBFixedArray(2)> Public γd() As Double
        Public σv As Double
        Public σv_d As Double
        Public N1 As Double
        Public Na As Double
        Public C1 As Double
        Public C2 As Double
        <VBFixedArray(2)> Public DE() As Double
        Public Depth As Double
        ''' <summary>
        ''' InputDatainit calls this after zeroing the scalar fields; the ReDims allocate the eight
        ''' array fields with three zeroed elements each.
        ''' </summary>
        Public Sub Initialize()
            ReDim Jiquid(2)
            ReDim FL(2)
            ReDim FL_C(2)
            ReDim R(2)
            ReDim L(2)
            ReDim Cw(2)
            ReDim γd(2)
            ReDim DE(2)
        End Sub
    End Structure
    '　最上層の構造体
    Public Structure Sou
        ''' <summary>
        ''' Used for S_data and HS_data; InputDatainit gives both Vbs = 300 and zero everywhere
        ''' else, and SysDataSet sets S_data.Vbs to 300 again.
        ''' </summary>
        Public Tiki As Short
        Public h As Double
        Public T_Syu As Double
        Public Tg As Double
        Public Ts As Double
        Public Ta As Double
        Public Vds As Double
        Public Vbs As Double
        Public Gs As Double
        Public K1 As Double
        Public K2 As Double
        Public K3 As Double
        Public SvChack As Short
        <VBFixedArray(2)> Public Sv() As Double
        Public Gh As Double
        Public Z As Double
        Public Ip As Double
        Public cZ As Double
        Public hw As Double
        Public Type_W As Short
        Public T_type As Short
        <VBFixedArray(2)> Public Khc() As Double
        Public Sub Initialize()
            ReDim Sv(2)
            ReDim Khc(2)
        End Sub
    End Structure
    Public Structure Tiban
        ''' <summary>
        ''' InputDatainit starts C1 and C2 at 1 and C3 at 3.
        ''' </summary>
        Public C1 As Double
        Public C2 As Double
        Public C3 As Double
        Public L1 As Double
        Public L2 As Double
        Public L As Double
        Public L_dash As Double
        <VBFixedArray(2)> Public Uh() As Double
        <VBFixedArray(2)> Public Uv() As Double
        <VBFixedArray(2)> Public Uo() As Double
        <VBFixedArray(2)> Public U1() As Double
        Public HenTs As Double
        Public Sub Initialize()
            ReDim Uh(2)
            ReDim Uv(2)
            ReDim Uo(2)
            ReDim U1(2)
        End Sub
    End Structure
    Public Structure ZaiData
        ''' <summary>
        ''' Index selects a row of SySCon; InputDatainit sets it to 2, so after SysDataSet
        ''' Calcdata_Chang copies SCK 40 and Ec 31000.
        ''' </summary>
        Public Index As Short
        Public SCK As Double
        Public Ec As Double             ' コンクリートの剛性
        Public AC As Double               ' Φの値
        Public Tei As Double
        Public Tugite As Double                  ' 施設を支える杭の長さ(Tugite用)
        '地盤反力度

        <VBFixedArray(2)> Public Ua() As Double
        <VBFixedArray(2)> Public Wa() As Double
        Public B_s As Double
        ''' <summary>
        ''' Calcdata_Chang derives Nc from Tugite, C_Size.L and Kata.
        ''' </summary>
        Public Nc As Short
        Public Gomu As Integer
        Public Kata As Short
        '地盤反力度
        Public Mlen As Double
        Public Blen As Double
        Public Mdepth As Double
        Public R_h As Short
        Public R_v As Short
        Public Rlen As Double
        Public Riti As Double
        Public Rsya As Double
        Public Uo As Double

        '地盤反力度
        <VBFixedArray(2)> Public N_kouzou() As Short
        <VBFixedArray(2)> Public N_Man() As Short

        <VBFixedArray(2)> Public N_l() As Short
        Public Sub Initialize()
            ReDim Ua(2)
            ReDim Wa(2)
            ReDim N_kouzou(2)
            ReDim N_Man(2)
            ReDim N_l(2)
        End Sub
    End Structure
    Public Structure PCDeta
        Public Index As Short
        ''' <summary>
        ''' PCSYU, a full-width space and Biko together form the key that PCData_set matches against
        ''' each table row.
        ''' </summary>
        Public PCSYU As String              '16種のPC鋼棒杭の種類
        Public Biko As String
        Public Kei As Double                        'PCの径およびひろ
        Public Np As Double                 ' 係数Nc NP&
        '**PC鋼棒の選択 (P165)
        Public Spu As Double              '引張強度
        Public Spy As Double              '耐力
        Public Spia As Double             ' 圧縮時
        '**共通(P209)
        Public Spta As Double             ' 付着
        Public Spea As Double             ' 支圧
        Public Ep As Double               ' 弾性係数
        Public AP As Double
        '**互換用(P178)
        Public Spi_d As Double
        Public Spi As Double
        Public Spt As Double
        Public Spe_d As Double            '割線
        Public Spe As Double              ' 割線
        '***コンクリートの選択(P166)
        Public Lp As Double
        Public LLp As Double
        ''' <summary>
        ''' Calcdata_Chang sets Kan to CShort(Lp / C_Size.L), the rounded number of L lengths in Lp.
        ''' </summary>
        Public Kan As Short              ' コンクリート未入力
        '**共通(p167)
        Public μ As Double            ' コンクリートと鋼棒間の摩擦係数μ
        ''' <summary>
        ''' SysDataSet allocates this through PC_def.Initialize and sets elements 0 and 1 to 0.003
        ''' and 0.004; InputDatainit does not touch it.
        ''' </summary>
        <VBFixedArray(2)> Public λ() As Double
        Public Eta As Double           ' コンクリートと杭間の摩擦係数η
        Public Sub Initialize()
            ReDim λ(2)
        End Sub
    End Structure
    Public Structure SpinSpring
        Public flag As Short
        ''' <summary>
        ''' D and n hold 37 elements each and t_Array 37 by 37; InputDatainit and Calcdata_Chang
        ''' clear indices 0 to 10 of D.
        ''' </summary>
        <VBFixedArray(36)> Public D() As Double
        <VBFixedArray(36)> Public n() As Short
        Public Pc_Cnt As Short
        Public Kai As Double
        <VBFixedArray(36, 36)> Public t_Array(,) As Double
        Public Len_Renamed As Double
        Public Ie As Double
        Public Et As Double
        Public T As Double
        Public Derta As Double
        Public Derta_d As Double
        Public Seita As Double
        Public KS As Double
        <VBFixedArray(3)> Public A() As Double
        Public Sub Initialize()
            ReDim D(36)
            ReDim n(36)
            ReDim t_Array(36, 36)
            ReDim A(3)
        End Sub
    End Structure
    Public Structure PC_XY
        ''' <summary>
        ''' D holds 12 elements; InputDatainit zeroes D(0) to D(10) after allocating it.
        ''' </summary>
        <VBFixedArray(11)> Public D() As Double
        Public X_Cnt As Short
        Public Sub Initialize()
            ReDim D(11)
        End Sub
    End Structure
    Public Structure TokaGosei
        Public X_data As Double
        Public Kp As Double
        ''' <summary>
        ''' InputDatainit sets Kei_H and Kei_V to 1 before allocating the arrays.
        ''' </summary>
        Public Kei_H As Double
        Public Kei_V As Double
        Public HeniH As Double
        Public HeniV As Double
        <VBFixedArray(2)> Public A() As Double
        <VBFixedArray(2)> Public IH() As Double
        <VBFixedArray(2)> Public IV() As Double
        <VBFixedArray(2)> Public EA() As Double
        <VBFixedArray(2)> Public EAh() As Double
        <VBFixedArray(2)> Public EAv() As Double
        <VBFixedArray(2)> Public EIh() As Double
        <VBFixedArray(2)> Public EIv() As Double
        <VBFixedArray(2)> Public Derut_c() As Double
        <VBFixedArray(2)> Public Derut_sp() As Double
        Public Sub Initialize()
            ReDim A(2)
            ReDim IH(2)
            ReDim IV(2)
            ReDim EA(2)
            ReDim EAh(2)
            ReDim EAv(2)
            ReDim EIh(2)
            ReDim EIv(2)
            ReDim Derut_c(2)
            ReDim Derut_sp(2)
        End Sub
    End Structure
    Public Structure Jisin
        <VBFixedArray(2)> Public Ph() As Double
        <VBFixedArray(2)> Public Pv_Renamed() As Double
        <VBFixedArray(2)> Public P() As Double
        <VBFixedArray(2)> Public P_d() As Double
        Public Pe As Double
        Public N_out As Short
        Public Tn As Double
        Public Pa As Double
        Public PC_Out As Short
        Public W As Double
        Public W_Out As Short
        Public Mh As Double
        Public Mv As Double
        Public Mh_d As Double
        Public Mv_d As Double
        Public Yth As Double
        Public Ytv As Double
        Public Th_d As Double
        Public Tv_d As Double
        Public Tbh As Double
        Public Tbv As Double
        Public PCh_Out As Double
        Public PCv_Out As Double
        Public Wbh As Double
        Public Wbv As Double
        Public Wh_Out As Short
        Public Wv_Out As Short


        Public Ua As Double
        Public Uo As Double
        Public U As Double
        Public U_Out As Short

        <VBFixedArray(2)> Public Vo() As Double
        <VBFixedArray(2)> Public T_o() As Double
        <VBFixedArray(2)> Public T_a() As Double
        <VBFixedArray(2)> Public T() As Double
        <VBFixedArray(2)> Public UT_Out() As Short

        ''' <summary>
        ''' SelectMenu adds result pages when this is above 0 in element 0, or in element 0 or 1
        ''' when LevelFlag is not 1.
        ''' </summary>
        Public liquid_h As Double
        Public θ As Double
        <VBFixedArray(2)> Public smax_Out() As Double
        <VBFixedArray(2)> Public δsmaxa() As Double
        <VBFixedArray(2)> Public δsmax() As Double
        ''' <summary>
        ''' 3 by 21 elements once Initialize has run.
        ''' </summary>
        <VBFixedArray(2, 20)> Public δsmax_s(,) As Double


        Public T_m As Double
        Public δRyu As Double
        <VBFixedArray(3)> Public δRyua() As Double
        Public Ryu As Short
        Public Ryukan As Double
        <VBFixedArray(3)> Public Ryukato() As Short
        Public Sub Initialize()
            ReDim Ph(2)
            ReDim Pv_Renamed(2)
            ReDim P(2)
            ReDim P_d(2)
            ReDim Vo(2)
            ReDim T_o(2)
            ReDim T_a(2)
            ReDim T(2)
            ReDim UT_Out(2)
            ReDim smax_Out(2)
            ReDim δsmaxa(2)
            ReDim δsmax(2)

            ReDim δsmax_s(2, 20)
            ReDim δRyua(3)
            ReDim Ryukato(3)
        End Sub
    End Structure
    Public Structure t_Keisu
        Public γ As Double
        Public γ_d As Double
        Public μ As Double
        Public μ_d As Double
        <VBFixedArray(2)> Public α1() As Double
        <VBFixedArray(2)> Public α11() As Double
        <VBFixedArray(2)> Public α2() As Double
        <VBFixedArray(2)> Public α3() As Double
        <VBFixedArray(2)> Public Fai_1() As Double
        <VBFixedArray(2)> Public Fai_2() As Double
        <VBFixedArray(2)> Public β1() As Double
        <VBFixedArray(2)> Public β2() As Double
        <VBFixedArray(2)> Public β3() As Double
        Public γ1 As Double
        Public γ2 As Double
        <VBFixedArray(2)> Public ξ2h() As Double
        <VBFixedArray(2)> Public ξ3h() As Double
        <VBFixedArray(2)> Public ξ4h() As Double
        <VBFixedArray(2)> Public ξ5h() As Double
        <VBFixedArray(2)> Public ξ6h() As Double
        <VBFixedArray(2)> Public ξ7h() As Double

        <VBFixedArray(2)> Public ξ2v() As Double
        <VBFixedArray(2)> Public ξ3v() As Double
        <VBFixedArray(2)> Public ξ4v() As Double
        <VBFixedArray(2)> Public ξ5v() As Double
        <VBFixedArray(2)> Public ξ6v() As Double
        <VBFixedArray(2)> Public ξ7v() As Double

        <VBFixedArray(2)> Public Cx1() As Double
        <VBFixedArray(2)> Public Cx2() As Double
        <VBFixedArray(2)> Public Cx3() As Double

        <VBFixedArray(2)> Public λ1() As Double
        <VBFixedArray(2)> Public λ2() As Double
        <VBFixedArray(2)> Public λ3() As Double

        <VBFixedArray(2)> Public Ca() As Double
        <VBFixedArray(2)> Public Crh() As Double
        <VBFixedArray(2)> Public Crv() As Double
        ''' <summary>
        ''' InputDatainit calls this once, allocating all thirty three-element arrays filled with
        ''' zeros.
        ''' </summary>
        Public Sub Initialize()
            ReDim α1(2)
            ReDim α11(2)
            ReDim α2(2)
            ReDim α3(2)
            ReDim Fai_1(2)
            ReDim Fai_2(2)
            ReDim β1(2)
            ReDim β2(2)
            ReDim β3(2)
            ReDim ξ2h(2)
            ReDim ξ3h(2)
            ReDim ξ4h(2)
            ReDim ξ5h(2)
            ReDim ξ6h(2)
            ReDim ξ7h(2)
            ReDim ξ2v(2)
            ReDim ξ3v(2)
            ReDim ξ4v(2)
            ReDim ξ5v(2)
            ReDim ξ6v(2)
            ReDim ξ7v(2)
            ReDim Cx1(2)
            ReDim Cx2(2)
            ReDim Cx3(2)
            ReDim λ1(2)
            ReDim λ2(2)
            ReDim λ3(2)
            ReDim Ca(2)
            ReDim Crh(2)
            ReDim Crv(2)
        End Sub
    End Structure
    '*****************************************************
    Public Structure KutaiSize
        ''' <summary>
        ''' Kata 1 describes the width by Bi alone; any other value splits it into Bi1, T4 and Bi2,
        ''' with T5 also entering Bo, as Calcdata_Chang and haiti show.
        ''' </summary>
        Public Kata As Short
        Public Bi As Double
        Public Hi As Double
        Public L As Double
        Public T1 As Double
        Public T2 As Double
        Public T3 As Double
        Public T4 As Double
        Public T5 As Double
        Public C As Double
        Public Bo As Double
        Public Ho As Double
        Public H1 As Double
        Public Bi1 As Double
        Public Bi2 As Double
        ''' <summary>
        ''' A value of 2 makes SelectMenu hide the join, Syusa and Tiban menus, set EndPage to 13
        ''' and begin printing at page 1.
        ''' </summary>
        Public Kozo As Short
        Public C_dist As Double
        Public L2 As Double
    End Structure
    Public Structure Printout
        Public unit As Double                 '　単位を収める構造体
    End Structure

    Public Structure SYS_PC
        Public PCSYU As String
        Public Biko As String
        Public Spu As Double
        Public Spy As Double
        Public Spia As Double
        Public Spta As Double
        Public Spea As Double
        Public Ep As Double
        Public Kei As Double
        Public AP As Double
    End Structure
    Public Structure SysSo
        Public Skbun As String
        Public SC As String
        Public rt1 As Double
        Public rt2 As Double
        Public D_50 As Double
        Public FC As Double
    End Structure

    Public Structure SysZai
        Public yobi As String
        Public Ua As Double
    End Structure
    Public Structure T_SySCon
        Public SCK As Double
        Public Ec As Double
    End Structure
    ''' <summary>
    ''' Fills XY with two rows of coordinates taken from P_Size and divided by 1000: row 0 starts
    ''' with T2 and row 1 with T2 + Hi, followed by positions across the width built from T3, Bi or
    ''' Bi1, T4 and Bi2. A dist of 0 gives the plain positions; any other dist shifts each position
    ''' by an offset c derived from P_Size.C. XY is reallocated by ReDim, so the array the caller
    ''' passes in is replaced.
    ''' </summary>
    Public Sub haiti(ByRef XY(,) As Double, ByRef dist As Double)
        If dist = 0 Then
            If P_Size.Kata = 1 Then
                ' ReDim XY(2, 3) gives 3 by 4 elements, but only indices 0 to 2 of rows 0 and 1
                ' are filled; the two-width layout fills indices 0 to 3.
                ReDim XY(2, 3)
                XY(0, 0) = P_Size.T2 / 1000
                XY(0, 1) = P_Size.T3 / 1000
                XY(0, 2) = (P_Size.T3 + P_Size.Bi) / 1000
                XY(1, 0) = (P_Size.T2 + P_Size.Hi) / 1000 'パラメータ変更
                XY(1, 1) = P_Size.T3 / 1000
                XY(1, 2) = (P_Size.T3 + P_Size.Bi) / 1000
            Else
                ReDim XY(2, 4)
                XY(0, 0) = P_Size.T2 / 1000
                XY(0, 1) = P_Size.T3 / 1000
                XY(0, 2) = (P_Size.T3 + P_Size.Bi1) / 1000
                XY(0, 3) = (P_Size.T3 + P_Size.Bi1 + P_Size.T4 + P_Size.Bi2) / 1000
                XY(1, 0) = (P_Size.T2 + P_Size.Hi) / 1000
                XY(1, 1) = P_Size.T3 / 1000
                XY(1, 2) = (P_Size.T3 + P_Size.Bi1 + P_Size.T4) / 1000
                XY(1, 3) = (P_Size.T3 + P_Size.Bi1 + P_Size.T4 + P_Size.Bi2) / 1000
            End If
        Else
            Dim c As Double
            ' c works out to C / 2 minus dist times cos 45°. Example: C = 200 and dist = 50 give
            ' 200 / 2 / 0.7071 = 141.42, less 50 is 91.42, times 0.7071 is 64.64.
            c = (P_Size.C / 2 / Math.Cos(PAI / 4) - dist) * Math.Cos(PAI / 4)
            ' The offset passes through Print00.DataFcvt with arguments 0 and 5 before any
            ' coordinate uses it.
            c = Print00.DataFcvt(c, 0, 5)

            If P_Size.Kata = 1 Then
                ReDim XY(2, 3)
                ' Start coordinates gain c and end coordinates lose it; with c = 50, T2 = 100 and
                ' Hi = 2000, row 0 starts at 0.15 and row 1 at 2.05.
                XY(0, 0) = (P_Size.T2 + c) / 1000
                XY(0, 1) = (P_Size.T3 + c) / 1000
                XY(0, 2) = (P_Size.Bi + P_Size.T3 - c) / 1000
                XY(1, 0) = (P_Size.Hi + P_Size.T2 - c) / 1000
                XY(1, 1) = P_Size.T3 / 1000 + c / 1000
                XY(1, 2) = (P_Size.Bi + P_Size.T3 - c) / 1000
            Else
                ReDim XY(2, 4)
                XY(0, 0) = (P_Size.T2 / 1000) + (c / 1000)
                XY(0, 1) = (P_Size.T3 + c) / 1000
                XY(0, 2) = (P_Size.T3 + P_Size.Bi1 - c) / 1000
                XY(0, 3) = (P_Size.T3 + P_Size.Bi1 + P_Size.T4 + P_Size.Bi2 - c) / 1000
                XY(1, 0) = (P_Size.Hi + P_Size.T2 - c) / 1000
                XY(1, 1) = P_Size.T3 / 1000 + c / 1000
                XY(1, 2) = (P_Size.T3 + P_Size.Bi1 + P_Size.T4 + c) / 1000
                XY(1, 3) = (P_Size.T3 + P_Size.Bi1 + P_Size.T4 + P_Size.Bi2 - c) / 1000
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sets which StartMain menu items are visible and enabled from the input flags, then, when
    ''' Calcflag is 1, counts the result pages into EndPage and sets BeginPage and LastPage. Items
    ''' are first forced to a base state and then selectively enabled, so later tests override
    ''' earlier ones: the LiquidFlag/ManFlag/RyudoFlag block can disable mnuCalc after the first
    ''' block enabled it.
    ''' </summary>
    Public Sub SelectMenu()

        ' Base state: only the file and condition menus are enabled; every test below starts from
        ' this.
        StartMain.mnuFile.Enabled = True
        StartMain.mnuJoken.Enabled = True
        StartMain.mnuJoin.Enabled = False
        StartMain.mnuCalc.Enabled = False
        StartMain.mnuResult.Enabled = False
        StartMain.mnuPrintitem(0).Enabled = False
        StartMain.mnuPrintitem(3).Enabled = False
        StartMain.mnuTiban.Enabled = False
        StartMain.mnuSyusa.Enabled = False
        StartMain.mnuPrintToWord.Enabled = False
        If P_Size.Kozo = 2 Then
            StartMain.mnuJoin.Visible = False
            StartMain.mnuSyusa.Visible = False
            StartMain.mnuTiban.Visible = False
        Else
            StartMain.mnuJoin.Visible = True
            StartMain.mnuSyusa.Visible = True
            StartMain.mnuTiban.Visible = True
        End If
        ' Kozo 2 needs only the three basic inputs for calculation; other structures also need
        ' PCFlag(0) and PCFlag(1), and unlock mnuJoin first.
        If Jflag(0) = 1 And Jflag(1) = 1 And Jflag(2) = 1 Then
            If P_Size.Kozo = 2 Then
                StartMain.mnuCalc.Enabled = True
            Else
                StartMain.mnuJoin.Enabled = True
                If PCFlag(0) = 1 And PCFlag(1) = 1 Then
                    StartMain.mnuCalc.Enabled = True
                End If
            End If
        Else
            StartMain.mnuCalc.Enabled = False
        End If
        If P_Size.Kozo <> 2 Then
            If TibanFlag = 1 And Ekijo = 1 Then
                StartMain.mnuTiban.Enabled = True
            End If


            ' With any of these inputs present and Ekijo = 1, this block decides mnuJoin and
            ' mnuCalc again, replacing the outcome of the earlier block.
            If (LiquidFlag = 1 Or ManFlag = 1 Or RyudoFlag = 1) And Ekijo = 1 Then

                StartMain.mnuSyusa.Enabled = True
                If PCFlag(0) = 1 And PCFlag(1) = 1 Then
                    StartMain.mnuJoin.Enabled = True
                    ' And binds tighter than Or, so calculation stays disabled whenever Jflag(4)
                    ' is 0, or when TibanFlag is 1 and Jflag(3) is 0.
                    If TibanFlag = 1 And Jflag(3) = 0 Or Jflag(4) = 0 Then
                        StartMain.mnuCalc.Enabled = False
                    Else
                        StartMain.mnuCalc.Enabled = True
                    End If

                Else
                    StartMain.mnuCalc.Enabled = False
                End If

            End If
        End If


        '_______________より計算終　フラグ＝１_______
        If Calcflag = 1 Then
            StartMain.mnuResult.Enabled = True
            StartMain.mnuPrintitem(0).Enabled = True
            StartMain.mnuPrintitem(3).Enabled = True
            StartMain.mnuPrintToWord.Enabled = True

            ' Page count for results. Example with LevelFlag 1: Kata 2, Ekijo 1, LiquidFlag 1,
            ' liquid_h(0) above 0, both Liquidlist entries 1 and KyokuFlag 1 give 36 + 1 + 5 + 2 +
            ' 1 + 1 = 46.
            If P_Size.Kozo = 2 Then
                EndPage = 13
            ElseIf LevelFlag = 1 Then
                EndPage = 36
                If P_Size.Kata = 2 Then
                    EndPage = EndPage + 1
                End If
                If Ekijo = 1 Then
                    If LiquidFlag = 1 Then
                        EndPage = EndPage + 5
                        If Jisin_Renamed(0).liquid_h > 0 Then
                            EndPage = EndPage + 2
                            ' ADD 2012/9/5
                            If Liquidlist(0) = 1 And Liquidlist(1) = 1 Then
                                EndPage = EndPage + 1
                            End If
                            ' ADD 2012/9/5
                        End If
                    End If
                    If KyokuFlag = 1 Then
                        EndPage = EndPage + 1
                    End If
                    If KozoFlag = 1 Then
                        EndPage = EndPage + 1
                    End If
                    If ManFlag = 1 Then
                        EndPage = EndPage + 1
                    End If
                    If TibanFlag = 1 Then
                        EndPage = EndPage + 2
                    End If

                End If
            Else
                ' LevelFlag other than 1 starts at 42 with larger steps: LiquidFlag adds 7, liquid
                ' depth in either element 3 more and both Liquidlist entries 2 more; ManFlag adds
                ' 3; RyudoFlag adds 2, or 3 when Zai.R_h and Zai.R_v are both 1.
                EndPage = 42

                If P_Size.Kata = 2 Then
                    EndPage = EndPage + 1
                End If
                If Ekijo = 1 Then

                    If LiquidFlag = 1 Then
                        EndPage = EndPage + 7
                        If Jisin_Renamed(0).liquid_h > 0 Or Jisin_Renamed(1).liquid_h > 0 Then
                            EndPage = EndPage + 3
                            ' ADD 2012/9/5
                            If Liquidlist(0) = 1 And Liquidlist(1) = 1 Then
                                EndPage = EndPage + 2
                            End If
                            ' ADD 2012/9/5
                        End If
                    End If
                    If KyokuFlag = 1 Then
                        EndPage = EndPage + 1
                    End If
                    If KozoFlag = 1 Then
                        EndPage = EndPage + 1
                    End If

                    If ManFlag = 1 Then
                        EndPage = EndPage + 3
                    End If
                    If RyudoFlag = 1 Then
                        EndPage = EndPage + 2
                        If Zai.R_h = 1 And Zai.R_v = 1 Then
                            EndPage = EndPage + 1
                        End If
                    End If

                    If TibanFlag = 1 Then
                        EndPage = EndPage + 2
                    End If


                End If
            End If
        Else
            ' Without a finished calculation the result and print menus stay off and EndPage is
            ' not recalculated.
            StartMain.mnuResult.Enabled = False
            StartMain.mnuPrintitem(0).Enabled = False
            StartMain.mnuPrintitem(3).Enabled = False
            StartMain.mnuPrintToWord.Enabled = False
        End If


        ' Kozo 2 output starts at page 1, all others at page 0.
        If P_Size.Kozo = 2 Then
            BeginPage = 1
        Else
            BeginPage = 0
        End If

        ' LastPage follows EndPage, which keeps its earlier value when Calcflag is not 1.
        LastPage = EndPage ' ADD 2012/9/5　21行から16㌻を16㌻から17㌻
        If kata_hantei = kata_IB Then
            StartMain.mnuHelpSystemSummaryDocument.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Resets all input state to defaults for a new job: flags to 0, LevelFlag to 1, both section
    ''' types to Kata 1 and Kozo 1 with zero dimensions, and each structure's arrays reallocated
    ''' through Initialize. The reference tables filled by SysDataSet are left alone, except that
    ''' PC_def.Ep is read from SYS_PC_Renamed(0), so it is 200000 only if SysDataSet has already
    ''' run.
    ''' </summary>
    Public Sub InputDatainit()
        Dim i As Short, ii As Short

        α = 0
        P_Size.C_dist = 0         '常に0をセット(検索用８０％径用)
        ' Clearing all five Jflag entries and both PCFlag entries leaves calculation disabled in
        ' SelectMenu until the inputs are entered again.
        For i = 0 To 4
            Jflag(i) = 0
        Next i
        For i = 0 To 1
            PCFlag(i) = 0
            Liquidlist(i) = 0
        Next i
        Calcflag = 0
        Pagefmt = 0
        Sikifmt = 0
        ' A new job starts at LevelFlag 1, for which SelectMenu counts from 36 result pages.
        LevelFlag = 1

        LiquidFlag = 0  ' * 2004.2.10
        LiquidType = 0  ' 0=内陸      1=海岸     '    * 2004.2.10


        TugiteType = 1
        So_cnt = 0
        ' Initialize has to run before Sv(0), Sv(1), Khc(0) and Khc(1) are written, or those
        ' arrays are still Nothing.
        S_data.Initialize() 'add 2007/07/27
        'ByVal Sou として構造体を定義すると、構造体を初期化でInitializeを行っても呼び出し元で値をONにしてもリストボックスに何も表示されない
        'ByVal Sou　→　ByRef Sou　（定数定義で変更）
        S_data.Tiki = 0
        S_data.h = 0
        S_data.T_Syu = 0
        S_data.Tg = 0
        S_data.Ts = 0
        S_data.Ta = 0
        S_data.Vds = 0
        S_data.Vbs = 300
        S_data.K1 = 0
        S_data.K2 = 0
        S_data.K3 = 0
        S_data.SvChack = 0
        S_data.Gs = 0
        S_data.Sv(0) = 0
        S_data.Sv(1) = 0
        S_data.Gh = 0
        S_data.Z = 0
        S_data.Ip = 0
        S_data.cZ = 0
        S_data.hw = 0
        S_data.Type_W = 0
        S_data.T_type = 0

        S_data.Khc(0) = 0
        S_data.Khc(1) = 0
        '----------------------------------------------
        HS_data.Initialize() 'add 2007/07/27
        'ByVal Sou として構造体を定義すると、構造体を初期化でInitializeを行っても呼び出し元で値をONにしてもリストボックスに何も表示されない
        'ByVal Sou　→　ByRef Sou　（定数定義で変更）
        HS_data.Tiki = 0
        HS_data.h = 0
        HS_data.T_Syu = 0
        HS_data.Tg = 0
        HS_data.Ts = 0
        HS_data.Ta = 0
        HS_data.Vds = 0
        HS_data.Vbs = 300
        HS_data.K1 = 0
        HS_data.K2 = 0
        HS_data.K3 = 0
        HS_data.SvChack = 0
        HS_data.Gs = 0
        HS_data.Sv(0) = 0
        HS_data.Sv(1) = 0
        HS_data.Gh = 0
        HS_data.Z = 0
        HS_data.Ip = 0
        HS_data.cZ = 0
        HS_data.hw = 0
        HS_data.Type_W = 0
        HS_data.T_type = 0

        HS_data.Khc(0) = 0
        HS_data.Khc(1) = 0
        '----------------------------------------------

        For i = 0 To 20
            C_data(i).Index = 0
            C_data(i).Skbun = ""
            C_data(i).n = 0
            C_data(i).rt1 = 0
            C_data(i).rt2 = 0
            C_data(i).rt2_d = 0
            C_data(i).h = 0
            C_data(i).FC = 0
            C_data(i).D_50 = 0
            C_data(i).D_10 = 0
            C_data(i).Vs = 0
            C_data(i).Tg = 0
            C_data(i).T_Syu = 0
            C_data(i).RL = 0
            C_data(i).σv = 0
            C_data(i).σv_d = 0
            C_data(i).N1 = 0
            C_data(i).Na = 0
            C_data(i).C1 = 0
            C_data(i).C2 = 0
            C_data(i).Depth = 0
            ' Called after the scalar resets; it allocates the array fields as fresh zeroed
            ' arrays.
            C_data(i).Initialize()
        Next i

        '**** 型と材料の選択用変数の初期値設定  ******
        P_Size.Kata = 1
        P_Size.H1 = 0
        P_Size.Bi = 0
        P_Size.Bi1 = 0
        P_Size.Bi2 = 0
        P_Size.Hi = 0
        P_Size.T1 = 0
        P_Size.T2 = 0
        P_Size.T3 = 0
        P_Size.T4 = 0
        P_Size.T5 = 0
        P_Size.C = 0
        P_Size.L = 0
        P_Size.Bo = 0
        P_Size.Ho = 0
        P_Size.Kozo = 1


        Zai.Kata = 1
        C_Size.Kata = 1
        C_Size.H1 = 0
        C_Size.Bi = 0
        C_Size.Bi1 = 0
        C_Size.Bi2 = 0
        C_Size.Hi = 0
        C_Size.T1 = 0
        C_Size.T2 = 0
        C_Size.T3 = 0
        C_Size.T4 = 0
        C_Size.T5 = 0
        C_Size.C = 0
        C_Size.L = 0
        C_Size.Bo = 0
        C_Size.Ho = 0
        C_Size.Kozo = 1

        '????PC構造体事前処理??
        Ydata_Cnt = 0
        Ydisp_Cnt = 0
        ' Rows 0 to 35 of both tables are reset; each row is allocated before its D values are
        ' zeroed.
        For ii = 0 To 35
            PCXY_data(ii).X_Cnt = 0
            PCXY_disp(ii).X_Cnt = 0
            PCXY_data(ii).Initialize()
            PCXY_disp(ii).Initialize()
            For i = 0 To 10
                PCXY_data(ii).D(i) = 0
                PCXY_disp(ii).D(i) = 0
            Next i
        Next ii

        For ii = 0 To 3
            SpS(ii).flag = 0
            SpS(ii).Pc_Cnt = 0
            SpS(ii).Kai = 0

            SpS(ii).Len_Renamed = 0
            SpS(ii).Ie = 0
            SpS(ii).Et = 0
            SpS(ii).T = 0
            SpS(ii).Derta = 0
            SpS(ii).Derta_d = 0
            SpS(ii).Seita = 0
            SpS(ii).KS = 0
            ' SpS rows 0 to 3 are allocated here, which is what lets SpS(ii).D be indexed in the
            ' next loop and later in Calcdata_Chang.
            SpS(ii).Initialize()
            For i = 0 To 10
                SpS(ii).D(i) = 0
            Next i
        Next ii


        Zai.Kata = 1
        ' Index 2 selects the third SySCon row, which Calcdata_Chang later copies into SCK and Ec.
        Zai.Index = 2
        Zai.SCK = 0
        Zai.Ec = 0
        Zai.AC = 0
        Zai.Tei = 0
        Zai.B_s = 0
        Zai.Nc = 0
        Zai.Gomu = 0
        Zai.Tugite = 0
        Zai.Mlen = 0
        Zai.Blen = 0
        Zai.Mdepth = 0
        Zai.R_h = 0
        Zai.R_v = 0
        Zai.Rlen = 0
        Zai.Riti = 0
        Zai.Rsya = 0
        Zai.Uo = 0
        Zai.Initialize()
        For i = 0 To 1
            Zai.Ua(i) = 0
            Zai.Wa(i) = 0
        Next i


        PC_def.Spi_d = 0
        PC_def.Spe_d = 0
        PC_def.Spi = 0
        PC_def.Spe = 0
        PC_def.Index = 0
        PC_def.PCSYU = ""
        PC_def.Biko = ""
        ' Diameter 13 is the default, one of the SYSKei values that PCData_set maps to an area for
        ' round bars (132.7).
        PC_def.Kei = 13
        PC_def.Np = 0
        PC_def.Spu = 0 ' PC鋼棒
        PC_def.Spy = 0
        PC_def.Spia = 0
        PC_def.Spta = 0 ' コンクリート
        ' Copied from the steel table, so running SysDataSet before InputDatainit gives 200000,
        ' and the reverse order gives 0.
        PC_def.Ep = SYS_PC_Renamed(0).Ep
        PC_def.AP = 0
        PC_def.Spt = 0
        PC_def.Lp = 0
        PC_def.Kan = 0

        Kouji = ""
        ' With Option Strict Off the number 0 is converted into the string "0".
        KoujiNo = 0
        Syaname = ""

        ' Defaults C1 = 1, C2 = 1 and C3 = 3; the four U arrays are allocated and zeroed just
        ' after.
        T_data.C1 = 1
        T_data.C2 = 1
        T_data.C3 = 3
        T_data.L1 = 0
        T_data.L2 = 0
        T_data.L = 0
        T_data.L_dash = 0
        T_data.HenTs = 0
        T_data.Initialize()
        For i = 0 To 1
            T_data.U1(i) = 0
            T_data.Uh(i) = 0
            T_data.Uo(i) = 0
            T_data.Uv(i) = 0
        Next i


        Gosei.Kei_H = 1
        Gosei.Kei_V = 1
        Gosei.Initialize()

        'JISHIN STARTS
        Eki_cnt = 0
        ''変状以降
        Inro.Initialize()

        '* A*******
        For i = 0 To 1
            ' Only columns 0 and 1 are zeroed here; the preceding Inro.Initialize has already made
            ' every element 0.
            Inro.δa_s(i) = 0
            Inro.δa(i) = 0
            Inro.θha_rad(i) = 0
            Inro.θva_rad(i) = 0
            Inro.εgdh(i) = 0
            Inro.δh(i) = 0
            Inro.θh_rad(i) = 0
            Inro.εgdv(i) = 0
            Inro.δv(i) = 0
            Inro.θv_rad(i) = 0
            For ii = 0 To 2
                Inro.θha(ii, i) = 0
                Inro.θva(ii, i) = 0
                Inro.θh(ii, i) = 0
                Inro.θv(ii, i) = 0
            Next ii
        Next i
        '_____________

        For i = 0 To 1
            ' Entries 0 and 1 are allocated; SelectMenu reads liquid_h of these two.
            Jisin_Renamed(i).Initialize()
        Next i
        Keisu.Initialize()
    End Sub
    ''' <summary>
    ''' Loads the fixed reference tables: nine soil classes, sixteen steel grades, ten round-bar
    ''' diameters with areas, five concrete grades and three material rows, plus the counts that
    ''' bound their loops, default friction values for PC_def and print margins. It writes only
    ''' reference data and a few defaults, so it can run before InputDatainit, whose PC_def.Ep
    ''' depends on it.
    ''' </summary>
    Public Sub SysDataSet()
        Dim i As Short
        '?????????????:4.33:地盤名SET??
        '????表土と砂礫には確定??
        SysSo_Cnt = 9
        ' Nine soil classes, matching SysSo_Cnt; SC marks each one as S or C.
        SoData(0).Skbun = "表土"
        SoData(1).Skbun = "シルト"
        SoData(2).Skbun = "砂質シルト"
        SoData(3).Skbun = "シルト質細砂"
        SoData(4).Skbun = "微細砂"
        SoData(5).Skbun = "細砂"
        SoData(6).Skbun = "中砂"
        SoData(7).Skbun = "粗砂"
        SoData(8).Skbun = "砂礫"


        SoData(0).SC = "S"
        SoData(1).SC = "C"
        SoData(2).SC = "C"
        SoData(3).SC = "S"
        SoData(4).SC = "S"
        SoData(5).SC = "S"
        SoData(6).SC = "S"
        SoData(7).SC = "S"
        SoData(8).SC = "S"

        ' For every class rt2 is rt1 + 2, for example 17 and 15 for the first.
        SoData(0).rt2 = 17
        SoData(1).rt2 = 17.5
        SoData(2).rt2 = 18
        SoData(3).rt2 = 18
        SoData(4).rt2 = 18.5
        SoData(5).rt2 = 19.5
        SoData(6).rt2 = 20
        SoData(7).rt2 = 20
        SoData(8).rt2 = 21

        SoData(0).rt1 = 15
        SoData(1).rt1 = 15.5
        SoData(2).rt1 = 16
        SoData(3).rt1 = 16
        SoData(4).rt1 = 16.5
        SoData(5).rt1 = 17.5
        SoData(6).rt1 = 18
        SoData(7).rt1 = 18
        SoData(8).rt1 = 19

        ' D_50 rises and FC does not rise from the first class to the last.
        SoData(0).D_50 = 0.02
        SoData(1).D_50 = 0.025
        SoData(2).D_50 = 0.04
        SoData(3).D_50 = 0.07
        SoData(4).D_50 = 0.1
        SoData(5).D_50 = 0.15
        SoData(6).D_50 = 0.35
        SoData(7).D_50 = 0.6
        SoData(8).D_50 = 2#

        SoData(0).FC = 80
        SoData(1).FC = 75
        SoData(2).FC = 65
        SoData(3).FC = 50
        SoData(4).FC = 40
        SoData(5).FC = 30
        SoData(6).FC = 10
        SoData(7).FC = 0
        SoData(8).FC = 0

        ' SYSMaru_cnt = 4 matches the four round-bar entries 0 to 3 below.
        SYSPC_Cnt = 16                ' 分類データのセットアップ数
        SYSMaru_cnt = 4

        SYS_PC_Renamed(0).PCSYU = "丸棒Ａ種２号"
        SYS_PC_Renamed(1).PCSYU = "丸棒Ｂ種１号"
        SYS_PC_Renamed(2).PCSYU = "丸棒Ｂ種２号"
        SYS_PC_Renamed(3).PCSYU = "丸棒Ｃ種１号"
        SYS_PC_Renamed(4).PCSYU = "ＰＣ鋼より線Ａ種"
        SYS_PC_Renamed(5).PCSYU = "ＰＣ鋼より線Ａ種"
        SYS_PC_Renamed(6).PCSYU = "ＰＣ鋼より線Ａ種"
        SYS_PC_Renamed(7).PCSYU = "ＰＣ鋼より線Ａ種"
        SYS_PC_Renamed(8).PCSYU = "ＰＣ鋼より線Ｂ種"
        SYS_PC_Renamed(9).PCSYU = "ＰＣ鋼より線Ｂ種"
        SYS_PC_Renamed(10).PCSYU = "ＰＣ鋼より線Ｂ種"
        SYS_PC_Renamed(11).PCSYU = "ＰＣ鋼より線Ｂ種"
        SYS_PC_Renamed(12).PCSYU = "ＰＣ鋼より線"
        SYS_PC_Renamed(13).PCSYU = "ＰＣ鋼より線"
        SYS_PC_Renamed(14).PCSYU = "ＰＣ鋼より線"
        SYS_PC_Renamed(15).PCSYU = "ＰＣ鋼より線"

        SYS_PC_Renamed(0).Biko = "SBPR 785/1030"
        SYS_PC_Renamed(1).Biko = "SBPR 930/1080"
        SYS_PC_Renamed(2).Biko = "SBPR 930/1180"
        SYS_PC_Renamed(3).Biko = "SBPR1080/1230"
        SYS_PC_Renamed(4).Biko = "SWPR7A"
        SYS_PC_Renamed(5).Biko = "SWPR7A"
        SYS_PC_Renamed(6).Biko = "SWPR7A"
        SYS_PC_Renamed(7).Biko = "SWPR7A"
        SYS_PC_Renamed(8).Biko = "SWPR7B"
        SYS_PC_Renamed(9).Biko = "SWPR7B"
        SYS_PC_Renamed(10).Biko = "SWPR7B"
        SYS_PC_Renamed(11).Biko = "SWPR7B"
        SYS_PC_Renamed(12).Biko = "SWPR19"
        SYS_PC_Renamed(13).Biko = "SWPR19"
        SYS_PC_Renamed(14).Biko = "SWPR19"
        SYS_PC_Renamed(15).Biko = "SWPR19"

        SYS_PC_Renamed(0).Spu = 1030
        SYS_PC_Renamed(1).Spu = 1080
        SYS_PC_Renamed(2).Spu = 1180
        SYS_PC_Renamed(3).Spu = 1230
        SYS_PC_Renamed(4).Spu = 905
        SYS_PC_Renamed(5).Spu = 1220
        SYS_PC_Renamed(6).Spu = 1630
        SYS_PC_Renamed(7).Spu = 2450
        SYS_PC_Renamed(8).Spu = 1040
        SYS_PC_Renamed(9).Spu = 1410
        SYS_PC_Renamed(10).Spu = 1870
        SYS_PC_Renamed(11).Spu = 2660
        SYS_PC_Renamed(12).Spu = 3950
        SYS_PC_Renamed(13).Spu = 4600
        SYS_PC_Renamed(14).Spu = 5050
        SYS_PC_Renamed(15).Spu = 5840

        SYS_PC_Renamed(0).Spy = 785
        SYS_PC_Renamed(1).Spy = 930
        SYS_PC_Renamed(2).Spy = 930
        SYS_PC_Renamed(3).Spy = 1080
        SYS_PC_Renamed(4).Spy = 770
        SYS_PC_Renamed(5).Spy = 1040
        SYS_PC_Renamed(6).Spy = 1390
        SYS_PC_Renamed(7).Spy = 2080
        SYS_PC_Renamed(8).Spy = 885
        SYS_PC_Renamed(9).Spy = 1200
        SYS_PC_Renamed(10).Spy = 1590
        SYS_PC_Renamed(11).Spy = 2260
        SYS_PC_Renamed(12).Spy = 3360
        SYS_PC_Renamed(13).Spy = 3950
        SYS_PC_Renamed(14).Spy = 4300
        SYS_PC_Renamed(15).Spy = 5050

        SYS_PC_Renamed(0).Spia = 706
        SYS_PC_Renamed(1).Spia = 837
        SYS_PC_Renamed(2).Spia = 837
        SYS_PC_Renamed(3).Spia = 972
        SYS_PC_Renamed(4).Spia = 1305
        SYS_PC_Renamed(5).Spia = 1305
        SYS_PC_Renamed(6).Spia = 1305
        SYS_PC_Renamed(7).Spia = 1305
        SYS_PC_Renamed(8).Spia = 1440
        SYS_PC_Renamed(9).Spia = 1440
        SYS_PC_Renamed(10).Spia = 1440
        SYS_PC_Renamed(11).Spia = 1440
        SYS_PC_Renamed(12).Spia = 1440
        SYS_PC_Renamed(13).Spia = 1440
        SYS_PC_Renamed(14).Spia = 1440
        SYS_PC_Renamed(15).Spia = 1440

        SYS_PC_Renamed(0).Spta = 667
        SYS_PC_Renamed(1).Spta = 756
        SYS_PC_Renamed(2).Spta = 790
        SYS_PC_Renamed(3).Spta = 861
        SYS_PC_Renamed(4).Spta = 1190
        SYS_PC_Renamed(5).Spta = 1190
        SYS_PC_Renamed(6).Spta = 1190
        SYS_PC_Renamed(7).Spta = 1190
        SYS_PC_Renamed(8).Spta = 1295
        SYS_PC_Renamed(9).Spta = 1295
        SYS_PC_Renamed(10).Spta = 1295
        SYS_PC_Renamed(11).Spta = 1295
        SYS_PC_Renamed(12).Spta = 1330
        SYS_PC_Renamed(13).Spta = 1330
        SYS_PC_Renamed(14).Spta = 1290
        SYS_PC_Renamed(15).Spta = 1290

        SYS_PC_Renamed(0).Spea = 588
        SYS_PC_Renamed(1).Spea = 648
        SYS_PC_Renamed(2).Spea = 697
        SYS_PC_Renamed(3).Spea = 738
        SYS_PC_Renamed(4).Spea = 1020
        SYS_PC_Renamed(5).Spea = 1020
        SYS_PC_Renamed(6).Spea = 1020
        SYS_PC_Renamed(7).Spea = 1020
        SYS_PC_Renamed(8).Spea = 1110
        SYS_PC_Renamed(9).Spea = 1110
        SYS_PC_Renamed(10).Spea = 1110
        SYS_PC_Renamed(11).Spea = 1110
        SYS_PC_Renamed(12).Spea = 1140
        SYS_PC_Renamed(13).Spea = 1140
        SYS_PC_Renamed(14).Spea = 1110
        SYS_PC_Renamed(15).Spea = 1110

        ' Ep is 200000 for all sixteen grades.
        For i = 0 To SYSPC_Cnt - 1
            SYS_PC_Renamed(i).Ep = 200000
        Next i

        ' Each SysAP value is the circle area π·d²/4 of the paired diameter: 13 gives 132.7 and 32
        ' gives 804.2.
        SysKei_Cnt = 10
        SYSKei(0) = 11
        SYSKei(1) = 13
        SYSKei(2) = 15
        SYSKei(3) = 17
        SYSKei(4) = 19
        SYSKei(5) = 21
        SYSKei(6) = 23
        SYSKei(7) = 26
        SYSKei(8) = 29
        SYSKei(9) = 32
        SysAP(0) = 95.03
        SysAP(1) = 132.7
        SysAP(2) = 176.7
        SysAP(3) = 227
        SysAP(4) = 283.5
        SysAP(5) = 346.4
        SysAP(6) = 415.5
        SysAP(7) = 530.9
        SysAP(8) = 660.5
        SysAP(9) = 804.2


        '????引張強度/圧縮時/付着/支圧???
        SYS_PC_Renamed(0).Kei = 0
        SYS_PC_Renamed(1).Kei = 0
        SYS_PC_Renamed(2).Kei = 0
        SYS_PC_Renamed(3).Kei = 0
        SYS_PC_Renamed(4).Kei = 9.3
        SYS_PC_Renamed(5).Kei = 10.8
        SYS_PC_Renamed(6).Kei = 12.4
        SYS_PC_Renamed(7).Kei = 15.2
        SYS_PC_Renamed(8).Kei = 9.5
        SYS_PC_Renamed(9).Kei = 11.1
        SYS_PC_Renamed(10).Kei = 12.7
        SYS_PC_Renamed(11).Kei = 15.2
        SYS_PC_Renamed(12).Kei = 17.8
        SYS_PC_Renamed(13).Kei = 19.3
        SYS_PC_Renamed(14).Kei = 20.3
        SYS_PC_Renamed(15).Kei = 21.8

        ' Round-bar areas are 0 here and come from SysAP instead; strand areas are stored per
        ' grade.
        SYS_PC_Renamed(0).AP = 0 ' 丸棒PC
        SYS_PC_Renamed(1).AP = 0
        SYS_PC_Renamed(2).AP = 0
        SYS_PC_Renamed(3).AP = 0
        SYS_PC_Renamed(4).AP = 51.61 ' PC
        SYS_PC_Renamed(5).AP = 69.68
        SYS_PC_Renamed(6).AP = 92.9
        SYS_PC_Renamed(7).AP = 138.7
        SYS_PC_Renamed(8).AP = 54.84
        SYS_PC_Renamed(9).AP = 74.19
        SYS_PC_Renamed(10).AP = 98.71
        SYS_PC_Renamed(11).AP = 138.7
        SYS_PC_Renamed(12).AP = 208.4
        SYS_PC_Renamed(13).AP = 243.7
        SYS_PC_Renamed(14).AP = 270.9
        SYS_PC_Renamed(15).AP = 312.9
        '_________________________________________
        S_data.Vbs = 300
        '**** 0=SCK30 1=SCK35 2=ＳＣＫ40
        SYSCON_CNT = 5
        ' Five concrete grades; Ec rises with SCK, from 28000 at 30 to 33000 at 50.
        SySCon(0).SCK = 30
        SySCon(1).SCK = 35
        SySCon(2).SCK = 40
        SySCon(3).SCK = 45
        SySCon(4).SCK = 50
        SySCon(0).Ec = 28000
        SySCon(1).Ec = 29500
        SySCon(2).Ec = 31000
        SySCon(3).Ec = 32000
        SySCon(4).Ec = 33000

        SysB_s = 0.25

        ' PC_def.Initialize allocates λ before its two elements are set.
        PC_def.Initialize()
        PC_def.λ(0) = 0.003
        PC_def.λ(1) = 0.004
        PC_def.Eta = 0.85
        PC_def.μ = 0.3

        TMARGIN = 10.0
        LMARGIN = 10.0
        ' 材料、敷設面載荷データ追加
        SysZai_Renamed(0).yobi = "１８０Ｂ"
        ' Three material rows with Ua 30, 50 and 60; SysGomu_cnt = 3 records how many are filled.
        SysZai_Renamed(1).yobi = "２３０Ｂ"
        SysZai_Renamed(2).yobi = "２８０Ｂ"
        SysZai_Renamed(0).Ua = 30
        SysZai_Renamed(1).Ua = 50
        SysZai_Renamed(2).Ua = 60
        SysGomu_cnt = 3
    End Sub
    ''' <summary>
    ''' Prepares the entered data for calculation: derives outer dimensions, writes the scaled copy
    ''' C_Size, computes Nc and Kan, builds the diameter tables in SpS from PCXY_data, copies the
    ''' concrete grade and finally looks up the steel through PCData_set. P_Size, PCXY_data,
    ''' Ydata_Cnt and Zai.Index must be set before it runs, and C_Size.L divides both Tugite and Lp.
    ''' </summary>
    Public Sub Calcdata_Chang()
        Dim i As Short, j As Short, Flag As Short, k As Short, l As Short

        If P_Size.Kata = 1 Then
            ' Example: Bi = 1000 and T3 = 150 give Bo = 1300.
            P_Size.Bo = P_Size.Bi + P_Size.T3 * 2
        Else
            ' Example: Bi1 = Bi2 = 800, T3 = 150, T4 = 200 and T5 = 150 give Bo = 2100 and Bi =
            ' 1800; only this layout copies T4, T5, Bi1 and Bi2 into C_Size.
            P_Size.Bo = P_Size.Bi1 + P_Size.Bi2 + P_Size.T3 + P_Size.T4 + P_Size.T5
            P_Size.Bi = P_Size.Bi1 + P_Size.Bi2 + P_Size.T4
            'ADD PVSYS v6.0 2007.04.25--------------------------- START
            'C_Sizeにコピー
            C_Size.T4 = P_Size.T4 / 1000
            C_Size.T5 = P_Size.T5 / 1000
            C_Size.Bi1 = P_Size.Bi1 / 1000
            C_Size.Bi2 = P_Size.Bi2 / 1000
            C_Size.T4 = P_Size.T4 / 1000
            C_Size.T5 = P_Size.T5 / 1000
            'ADD PVSYS v6.0 2007.04.25--------------------------- END
        End If


        ' Example: Hi = 2000, T1 = 200 and T2 = 200 give Ho = 2400 and C_Size.Ho = 2.4.
        P_Size.Ho = P_Size.Hi + P_Size.T1 + P_Size.T2

        C_Size.Bi = P_Size.Bi / 1000
        C_Size.Hi = P_Size.Hi / 1000
        C_Size.L = P_Size.L / 1000
        C_Size.T1 = P_Size.T1 / 1000
        C_Size.T2 = P_Size.T2 / 1000
        C_Size.T3 = P_Size.T3 / 1000
        C_Size.C = P_Size.C / 1000
        C_Size.Bo = P_Size.Bo / 1000
        C_Size.Ho = P_Size.Ho / 1000
        ' H1 is copied without dividing by 1000, unlike every other length here.
        C_Size.H1 = P_Size.H1

        '****** 杭のめり込み求める際の杭の本数切り上げ表示 *********'
        If Zai.Kata = 0 Then
            ' CShort rounds to the nearest whole number, halves to even. Example: Tugite = 10 and
            ' C_Size.L = 3 give 3.33, so Nc = 3 for Kata 0 and 4 (from 4.33) for other values. An
            ' L of 0 makes the quotient non-finite and the conversion throws an OverflowException.
            Zai.Nc = CShort(Zai.Tugite / C_Size.L)
        Else
            Zai.Nc = CShort(Zai.Tugite / C_Size.L + 1)
        End If

        ' Same rounding: Lp = 7 and L = 2 give 3.5, rounded to 4.
        PC_def.Kan = CShort(PC_def.Lp / C_Size.L)

        '***** PC鋼棒の配列 ******
        SpS(1).Pc_Cnt = Ydata_Cnt
        ' Only indices 0 to 10 of SpS(0) and SpS(1) are cleared before the refill.
        For i = 0 To 1
            For j = 0 To 10
                SpS(i).D(j) = 0 : SpS(i).n(j) = 0
            Next j
        Next i

        '表????????
        For i = 0 To Ydata_Cnt
            ' The loop includes index Ydata_Cnt, so Ydata_Cnt + 1 rows are copied; each D(0) is
            ' passed through Print00.DataFcvt with 3 and 5.
            SpS(1).D(i) = Print00.DataFcvt(PCXY_data(i).D(0), 3, 5)
            SpS(1).n(i) = PCXY_data(i).X_Cnt
        Next i

        ' Np ends as the sum of X_Cnt over rows 0 to Ydata_Cnt − 1.
        PC_def.Np = (PCXY_data(0).X_Cnt)
        For i = 0 To PCXY_data(0).X_Cnt - 1
            SpS(0).D(i) = Print00.DataFcvt(PCXY_data(0).D(i + 1), 3, 5)   '1～4軸の計直径のみ１組目に代入
            SpS(0).n(i) = 1
        Next i
        ' D(0) is then overwritten with PCXY_data(0).D(1) as stored, without DataFcvt.
        SpS(0).D(0) = PCXY_data(0).D(1)

        ' j counts the entries in SpS(0). The merge keeps SpS(0).D ascending: an equal value
        ' raises its count, a smaller one is inserted before the first larger entry, and one above
        ' the last entry is appended. Example: seed 10, 20 with counts 1, 1 and a row of 20, 15,
        ' 30 yields 10, 15, 20, 30 with counts 1, 1, 2, 1 and j = 4.
        j = PCXY_data(0).X_Cnt
        For i = 1 To Ydata_Cnt - 1                                    '1組以降の径と本数を引数にそって格納
            PC_def.Np = PC_def.Np + PCXY_data(i).X_Cnt
            For Flag = 1 To (PCXY_data(i).X_Cnt)
                For k = 0 To (j - 1)
                    If (SpS(0).D(k) = PCXY_data(i).D(Flag)) Then
                        SpS(0).n(k) = SpS(0).n(k) + 1
                        Exit For
                    ElseIf (SpS(0).D(k) > PCXY_data(i).D(Flag)) Then
                        ' Shifts entries k to j − 1 one place right, working from the top down so
                        ' nothing is overwritten before it has moved.
                        For l = j To (k + 1) Step -1
                            SpS(0).D(l) = SpS(0).D(l - 1)
                            SpS(0).n(l) = SpS(0).n(l - 1)
                        Next l
                        SpS(0).D(k) = PCXY_data(i).D(Flag)
                        SpS(0).n(k) = 1
                        j = j + 1
                        Exit For
                    End If
                Next k
                ' Reached for every value; the append happens only when the value exceeds the
                ' current last entry, so a matched or inserted value is not added twice.
                If (Flag <= PCXY_data(i).X_Cnt) Then
                    If (SpS(0).D(j - 1) < PCXY_data(i).D(Flag)) Then
                        SpS(0).D(j) = PCXY_data(i).D(Flag)
                        SpS(0).n(j) = 1
                        j = j + 1
                    End If
                End If
            Next Flag
        Next i
        ' Pc_Cnt records the number of distinct diameters.
        SpS(0).Pc_Cnt = j

        ' ADD 12/12/18
        Zai.SCK = SySCon(Zai.Index).SCK
        ' Zai.Index must lie in 0 to 4, the SySCon rows SysDataSet fills.
        Zai.Ec = SySCon(Zai.Index).Ec

        ' The key is built as PCSYU, a full-width space and Biko, the same format PCData_set
        ' builds from each table row.
        Call PCData_set(PC_def.PCSYU & "　" & PC_def.Biko, _
                        PC_def.Kei)
    End Sub
    ''' <summary>
    ''' Finds the steel row matching the key PCSYU and diameter Kei, records it in PC_def.Index and
    ''' its area in PC_def.AP, then copies Spu, Spy, Spia, Spta, Spea and Ep of that row into
    ''' PC_def. If nothing matches, Index and AP keep their previous values and the strength values
    ''' come from that earlier row.
    ''' </summary>
    Public Sub PCData_set(ByRef PCSYU As String, ByRef Kei As Double)
        Dim i As Short, k As Short

        ' Whether the key contains the round-bar marker decides the branch for every row, because
        ' InStr tests the argument rather than the row.
        For i = 0 To SYSPC_Cnt - 1
            ' ADD 12/12/18
            If InStr(PCSYU, "丸棒", vbTextCompare) <> 0 Then
                ' End Add
                If SYS_PC_Renamed(i).PCSYU & "　" & SYS_PC_Renamed(i).Biko = PCSYU Then
                    ' Round bars match on the key alone and there is no Exit For, so the search
                    ' goes on and the last matching row sets Index.
                    PC_def.Index = i
                    ' AP comes from SysAP at the SYSKei entry equal to Kei, for example Kei 13
                    ' gives 132.7; a Kei not among the ten diameters leaves AP unchanged.
                    For k = 0 To SysKei_Cnt - 1
                        If Kei = SYSKei(k) Then
                            PC_def.AP = SysAP(k)
                            Exit For
                        End If
                    Next k
                End If
                ' ADD 12/12/18
            ElseIf SYS_PC_Renamed(i).PCSYU & "　" & SYS_PC_Renamed(i).Biko = PCSYU And _
           SYS_PC_Renamed(i).Kei = Kei Then
                PC_def.AP = SYS_PC_Renamed(i).AP
                PC_def.Index = i
                Exit For
                ' End Add
            End If
        Next i
        '////////変更///////////////
        PC_def.Spu = SYS_PC_Renamed(PC_def.Index).Spu
        ' The strength values are copied from PC_def.Index whether or not the loop found a match.
        PC_def.Spy = SYS_PC_Renamed(PC_def.Index).Spy
        PC_def.Spia = SYS_PC_Renamed(PC_def.Index).Spia
        PC_def.Spta = SYS_PC_Renamed(PC_def.Index).Spta
        PC_def.Spea = SYS_PC_Renamed(PC_def.Index).Spea
        PC_def.Ep = SYS_PC_Renamed(PC_def.Index).Ep
        '///////////////////////////
    End Sub
End Module
