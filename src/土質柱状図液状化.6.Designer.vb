Option Compare Text

Partial Class 土質柱状図液状化
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Public WithEvents _txtNo_0 As System.Windows.Forms.TextBox
    Public WithEvents _txtNo_1 As System.Windows.Forms.TextBox
    Public WithEvents _txtNo_2 As System.Windows.Forms.TextBox
    Public WithEvents _txtNo_3 As System.Windows.Forms.TextBox
    Public WithEvents _txtNo_4 As System.Windows.Forms.TextBox
    Public WithEvents _txtNo_5 As System.Windows.Forms.TextBox
    Public WithEvents _txtNo_6 As System.Windows.Forms.TextBox
    Public WithEvents _txtNo_7 As System.Windows.Forms.TextBox
    Public WithEvents _txtNo_8 As System.Windows.Forms.TextBox
    Public WithEvents _txtNo_9 As System.Windows.Forms.TextBox
    Public WithEvents _txtNo_10 As System.Windows.Forms.TextBox
    Public WithEvents _txtNo_11 As System.Windows.Forms.TextBox
    Public WithEvents _txtNo_12 As System.Windows.Forms.TextBox
    Public WithEvents _txtNo_13 As System.Windows.Forms.TextBox
    Public WithEvents _txtNo_14 As System.Windows.Forms.TextBox
    Public WithEvents _txtNo_15 As System.Windows.Forms.TextBox
    Public WithEvents _txtNo_16 As System.Windows.Forms.TextBox
    Public WithEvents _txtNo_17 As System.Windows.Forms.TextBox
    Public WithEvents _txtNo_18 As System.Windows.Forms.TextBox
    Public WithEvents _txtNo_19 As System.Windows.Forms.TextBox
    Public WithEvents _Txt10_0 As System.Windows.Forms.TextBox
    Public WithEvents _Txt10_1 As System.Windows.Forms.TextBox
    Public WithEvents _Txt10_2 As System.Windows.Forms.TextBox
    Public WithEvents _Txt10_3 As System.Windows.Forms.TextBox
    Public WithEvents _Txt10_4 As System.Windows.Forms.TextBox
    Public WithEvents _Txt10_5 As System.Windows.Forms.TextBox
    Public WithEvents _Txt10_6 As System.Windows.Forms.TextBox
    Public WithEvents _Txt10_7 As System.Windows.Forms.TextBox
    Public WithEvents _Txt10_8 As System.Windows.Forms.TextBox
    Public WithEvents _Txt10_9 As System.Windows.Forms.TextBox
    Public WithEvents _Txt10_10 As System.Windows.Forms.TextBox
    Public WithEvents _Txt10_11 As System.Windows.Forms.TextBox
    Public WithEvents _Txt10_12 As System.Windows.Forms.TextBox
    Public WithEvents _Txt10_13 As System.Windows.Forms.TextBox
    Public WithEvents _Txt10_14 As System.Windows.Forms.TextBox
    Public WithEvents _Txt10_15 As System.Windows.Forms.TextBox
    Public WithEvents _Txt10_16 As System.Windows.Forms.TextBox
    Public WithEvents _Txt10_17 As System.Windows.Forms.TextBox
    Public WithEvents _Txt10_18 As System.Windows.Forms.TextBox
    Public WithEvents _Txt10_19 As System.Windows.Forms.TextBox
    Public WithEvents _Txt平均_0 As System.Windows.Forms.TextBox
    Public WithEvents _Txt平均_1 As System.Windows.Forms.TextBox
    Public WithEvents _Txt平均_2 As System.Windows.Forms.TextBox
    Public WithEvents _Txt平均_3 As System.Windows.Forms.TextBox
    Public WithEvents _Txt平均_4 As System.Windows.Forms.TextBox
    Public WithEvents _Txt平均_5 As System.Windows.Forms.TextBox
    Public WithEvents _Txt平均_6 As System.Windows.Forms.TextBox
    Public WithEvents _Txt平均_7 As System.Windows.Forms.TextBox
    Public WithEvents _Txt平均_8 As System.Windows.Forms.TextBox
    Public WithEvents _Txt平均_9 As System.Windows.Forms.TextBox
    Public WithEvents _Txt平均_10 As System.Windows.Forms.TextBox
    Public WithEvents _Txt平均_11 As System.Windows.Forms.TextBox
    Public WithEvents _Txt平均_12 As System.Windows.Forms.TextBox
    Public WithEvents _Txt平均_13 As System.Windows.Forms.TextBox
    Public WithEvents _Txt平均_14 As System.Windows.Forms.TextBox
    Public WithEvents _Txt平均_15 As System.Windows.Forms.TextBox
    Public WithEvents _Txt平均_16 As System.Windows.Forms.TextBox
    Public WithEvents _Txt平均_17 As System.Windows.Forms.TextBox
    Public WithEvents _Txt平均_18 As System.Windows.Forms.TextBox
    Public WithEvents _Txt平均_19 As System.Windows.Forms.TextBox
    Public WithEvents _txt細粒_0 As System.Windows.Forms.TextBox
    Public WithEvents _txt細粒_1 As System.Windows.Forms.TextBox
    Public WithEvents _txt細粒_2 As System.Windows.Forms.TextBox
    Public WithEvents _txt細粒_3 As System.Windows.Forms.TextBox
    Public WithEvents _txt細粒_4 As System.Windows.Forms.TextBox
    Public WithEvents _txt細粒_5 As System.Windows.Forms.TextBox
    Public WithEvents _txt細粒_6 As System.Windows.Forms.TextBox
    Public WithEvents _txt細粒_7 As System.Windows.Forms.TextBox
    Public WithEvents _txt細粒_8 As System.Windows.Forms.TextBox
    Public WithEvents _txt細粒_9 As System.Windows.Forms.TextBox
    Public WithEvents _txt細粒_10 As System.Windows.Forms.TextBox
    Public WithEvents _txt細粒_11 As System.Windows.Forms.TextBox
    Public WithEvents _txt細粒_12 As System.Windows.Forms.TextBox
    Public WithEvents _txt細粒_13 As System.Windows.Forms.TextBox
    Public WithEvents _txt細粒_14 As System.Windows.Forms.TextBox
    Public WithEvents _txt細粒_15 As System.Windows.Forms.TextBox
    Public WithEvents _txt細粒_16 As System.Windows.Forms.TextBox
    Public WithEvents _txt細粒_17 As System.Windows.Forms.TextBox
    Public WithEvents _txt細粒_18 As System.Windows.Forms.TextBox
    Public WithEvents _txt細粒_19 As System.Windows.Forms.TextBox
    Public WithEvents _txtN値_0 As System.Windows.Forms.TextBox
    Public WithEvents _txtN値_1 As System.Windows.Forms.TextBox
    Public WithEvents _txtN値_2 As System.Windows.Forms.TextBox
    Public WithEvents _txtN値_3 As System.Windows.Forms.TextBox
    Public WithEvents _txtN値_4 As System.Windows.Forms.TextBox
    Public WithEvents _txtN値_5 As System.Windows.Forms.TextBox
    Public WithEvents _txtN値_6 As System.Windows.Forms.TextBox
    Public WithEvents _txtN値_7 As System.Windows.Forms.TextBox
    Public WithEvents _txtN値_8 As System.Windows.Forms.TextBox
End Class
