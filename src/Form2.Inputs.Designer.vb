Partial Class Form2
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "

    Friend WithEvents Mnu_Return As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Surface_Thickness As FarPoint.Win.Input.FpDouble
    Friend WithEvents BaseThickness As FarPoint.Win.Input.FpDouble
    Friend WithEvents SubgradeThickness As FarPoint.Win.Input.FpDouble
    Friend WithEvents Pad1Thickness As FarPoint.Win.Input.FpDouble
    Friend WithEvents Pad2Thickness As FarPoint.Win.Input.FpDouble
    Friend WithEvents Pad3Thickness As FarPoint.Win.Input.FpDouble
    Friend WithEvents Pad4Thickness As FarPoint.Win.Input.FpDouble
    Friend WithEvents Proposed1 As FarPoint.Win.Input.FpDouble
    Friend WithEvents Proposed2 As FarPoint.Win.Input.FpDouble
    Friend WithEvents Proposed3 As FarPoint.Win.Input.FpDouble
    Friend WithEvents Proposed4 As FarPoint.Win.Input.FpDouble
    Friend WithEvents Proposed5 As FarPoint.Win.Input.FpDouble
    Friend WithEvents Proposed6 As FarPoint.Win.Input.FpDouble
    Friend WithEvents Ground1 As FarPoint.Win.Input.FpDouble
    Friend WithEvents Ground2 As FarPoint.Win.Input.FpDouble
    Friend WithEvents Ground3 As FarPoint.Win.Input.FpDouble
    Friend WithEvents Ground4 As FarPoint.Win.Input.FpDouble
    Friend WithEvents Ground5 As FarPoint.Win.Input.FpDouble
    Friend WithEvents Ground6 As FarPoint.Win.Input.FpDouble
    Friend WithEvents Station1 As FarPoint.Win.Input.FpInteger
    Friend WithEvents Station2 As FarPoint.Win.Input.FpInteger
    Friend WithEvents Station3 As FarPoint.Win.Input.FpInteger
    Friend WithEvents Station4 As FarPoint.Win.Input.FpInteger
    Friend WithEvents Station5 As FarPoint.Win.Input.FpInteger
    Friend WithEvents Station6 As FarPoint.Win.Input.FpInteger
#End Region
End Class
