Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class 土質柱状図液状化
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Public rather than private, so code holding the form instance can reach the tooltip
    ''' directly.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
#End Region

    '''''''''''''''''''''''''''''''''''''''''
    '変数定義
    '''''''''''''''''''''''''''''''''''''''''
    Private 層No As Short '画面データの層No

End Class
