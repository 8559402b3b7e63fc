Partial Class 土質柱状図液状化
    Inherits System.Windows.Forms.Form

    Public WithEvents txt細粒 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txt層区分 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txt層厚 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
#Disable Warning IDE1006 ' Naming Styles
End Class
#Enable Warning IDE1006 ' Naming Styles
