Partial Friend Class Form2
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public WithEvents Project1 As System.Windows.Forms.TextBox
	Public WithEvents Label24 As System.Windows.Forms.Label
	Public WithEvents Label23 As System.Windows.Forms.Label
	Public WithEvents Label21 As System.Windows.Forms.Label
	Public WithEvents Label20 As System.Windows.Forms.Label
	Public WithEvents Label19 As System.Windows.Forms.Label
	Public WithEvents Label18 As System.Windows.Forms.Label
	Public WithEvents Label17 As System.Windows.Forms.Label
	Public WithEvents Label16 As System.Windows.Forms.Label
	Public WithEvents Label15 As System.Windows.Forms.Label
	Public WithEvents Label14 As System.Windows.Forms.Label
	Public WithEvents Label13 As System.Windows.Forms.Label
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents Label11_4 As System.Windows.Forms.Label
	Public WithEvents Label10_4 As System.Windows.Forms.Label
	Public WithEvents Label9_4 As System.Windows.Forms.Label
	Public WithEvents Label11_3 As System.Windows.Forms.Label
	Public WithEvents Label10_3 As System.Windows.Forms.Label
	Public WithEvents Label9_3 As System.Windows.Forms.Label
	Public WithEvents Label11_2 As System.Windows.Forms.Label
	Public WithEvents Label10_2 As System.Windows.Forms.Label
	Public WithEvents Label9_2 As System.Windows.Forms.Label
	Public WithEvents Label11_1 As System.Windows.Forms.Label
	Public WithEvents Label10_1 As System.Windows.Forms.Label
	Public WithEvents Label9_1 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label1_1 As System.Windows.Forms.Label
	Public WithEvents Sta1Label As System.Windows.Forms.Label
	Public WithEvents Label1_2 As System.Windows.Forms.Label
	Public WithEvents Sta2Label As System.Windows.Forms.Label
	Public WithEvents Label1_6 As System.Windows.Forms.Label
	Public WithEvents Sta6Label As System.Windows.Forms.Label
	Public WithEvents Label1_5 As System.Windows.Forms.Label
	Public WithEvents Sta5Label As System.Windows.Forms.Label
	Public WithEvents Label1_4 As System.Windows.Forms.Label
	Public WithEvents Sta4Label As System.Windows.Forms.Label
	Public WithEvents Label1_3 As System.Windows.Forms.Label
	Public WithEvents Sta3Label As System.Windows.Forms.Label
	Public WithEvents Label2_1 As System.Windows.Forms.Label
#End Region
End Class
