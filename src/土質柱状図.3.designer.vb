Partial Class 土質柱状図
    Inherits System.Windows.Forms.Form

    Public WithEvents _txt層区分_3 As System.Windows.Forms.TextBox
    Public WithEvents _txt層区分_2 As System.Windows.Forms.TextBox
    Public WithEvents _txt層区分_1 As System.Windows.Forms.TextBox
    Public WithEvents _txt層区分_0 As System.Windows.Forms.TextBox
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents cmb_souno As System.Windows.Forms.ComboBox
    Public WithEvents cmbkigo As System.Windows.Forms.ComboBox
    Public WithEvents _Label1_2 As System.Windows.Forms.Label
    Public WithEvents _Label1_10 As System.Windows.Forms.Label
    Public WithEvents _Label1_7 As System.Windows.Forms.Label
    Public WithEvents _Label1_11 As System.Windows.Forms.Label
    Public WithEvents _Label1_6 As System.Windows.Forms.Label
    Public WithEvents _Label1_4 As System.Windows.Forms.Label
    Public WithEvents _Label1_12 As System.Windows.Forms.Label
    Public WithEvents Label1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents txtNo As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtN値 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtγ1 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txt記号 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txt層区分 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txt層厚 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
End Class
