' Designer-declared fields of a Windows Forms dialog: menu items, buttons, text boxes, labels, a
' tooltip and FarPoint integer and double inputs. The constructor runs InitializeComponent before
' anything else, so every control field is set up by the time the form is shown. Dispose frees the
' components container and then the base form.
Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class Form2
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Fields declared WithEvents can have their events bound by Handles clauses; ToolTip1 above is
    ''' not, so nothing can bind to its events that way.
    ''' </summary>
    Public WithEvents Del_Embank_Header As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Del_Embank_Rec As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mnu_File As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mnu_Drainage As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mnu_Build_Ipf_Files As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Mnu_Help As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents SpinPrevHeader As System.Windows.Forms.Button
    Public WithEvents SpinNextHeader As System.Windows.Forms.Button
    Public WithEvents SpinFirstRec As System.Windows.Forms.Button
    Public WithEvents SpinLastRec As System.Windows.Forms.Button
    Public WithEvents SpinPrevRec As System.Windows.Forms.Button
    Public WithEvents SpinNextRec As System.Windows.Forms.Button
    Public WithEvents Cmd_Copy_Prev As System.Windows.Forms.Button
    Public WithEvents Command2 As System.Windows.Forms.Button
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents Pad4Label As System.Windows.Forms.TextBox
    Public WithEvents Pad3Label As System.Windows.Forms.TextBox
    Public WithEvents Pad2Label As System.Windows.Forms.TextBox
    Public WithEvents Pad1Label As System.Windows.Forms.TextBox
    Public WithEvents Location1 As System.Windows.Forms.TextBox
    Friend WithEvents Plus1 As FarPoint.Win.Input.FpInteger
    Friend WithEvents Plus2 As FarPoint.Win.Input.FpInteger
    Friend WithEvents Plus3 As FarPoint.Win.Input.FpInteger
    Friend WithEvents Plus4 As FarPoint.Win.Input.FpInteger
    Friend WithEvents Plus5 As FarPoint.Win.Input.FpInteger
    Friend WithEvents Plus6 As FarPoint.Win.Input.FpInteger
    Friend WithEvents LongTip As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents UnderCut As FarPoint.Win.Input.FpDouble
    ''' <summary>
    ''' Dim at class level makes MyResult private to Form2, and it lasts as long as the form
    ''' instance.
    ''' </summary>
    Dim MyResult As DialogResult

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this constructor and Dispose.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' The container is released only on an explicit Dispose (Disposing True) and only if it
        ' was ever assigned.
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in both cases, so the form's own resources are always released.
        MyBase.Dispose(Disposing)
    End Sub
End Class
