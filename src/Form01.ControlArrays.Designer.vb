Partial Friend Class Form01
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public WithEvents Command8 As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
	Public WithEvents Label1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Label17 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Label18 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Label2 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Label23 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Label25 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Label26 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Label27 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Option1 As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents Option10 As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents Option11 As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents Option12 As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents Option13 As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents Option2 As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents Option3 As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents Option4 As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents Option5 As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents Option6 As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents Option7 As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents Option8 As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents Option9 As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents Text1 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Text10 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Text11 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Text2 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Text5 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Text6 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
#End Region 
End Class
