' Holds the control fields, constructor and disposal logic for a Windows Forms window. The
' constructor runs InitializeComponent, and the controls are then reached through the WithEvents
' fields. Dispose releases the components container before the base form cleans up. Each form
' instance also gets its own ADODB recordset when it is created.
Imports System.Data.OleDb
Imports System.IO.StringWriter
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Check
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Field initializers run before the constructor body, so this recordset already exists when
	''' InitializeComponent is called.
	''' </summary>
	Dim rs As ADODB.Recordset = New ADODB.RecordsetClass

	Public Sub New()
		InitializeComponent()
	End Sub

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		Try
			' When disposing is False the call comes from finalization, so managed components are
			' left alone; components may also be Nothing, hence the check.
			If disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			' Sitting in Finally, the base Dispose still runs even if disposing the components
			' throws.
			MyBase.Dispose(disposing)
		End Try
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

#Region "Windows Form Designer generated code "

    ''' <summary>
    ''' WithEvents lets event handlers bind to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txt_Anaemic1 As System.Windows.Forms.ComboBox
    Friend WithEvents txt_Anaemic2 As System.Windows.Forms.ComboBox
    Friend WithEvents txt_HearthBeat As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txt_Anaemic3 As System.Windows.Forms.ComboBox
    Friend WithEvents Chk_90Unit As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_HIV As System.Windows.Forms.CheckBox
    Friend WithEvents chk_CheckHIV As System.Windows.Forms.CheckBox
    Friend WithEvents txt_Position_ID As System.Windows.Forms.TextBox
    Friend WithEvents txt_Baby_Move_ID As System.Windows.Forms.TextBox
    Friend WithEvents chk_HepB As System.Windows.Forms.CheckBox
    Friend WithEvents txtcount As System.Windows.Forms.TextBox
    Friend WithEvents Cmb_HDist As System.Windows.Forms.ComboBox
    Friend WithEvents Lab_Hdist As System.Windows.Forms.Label
    Friend WithEvents txt_Dist_id As System.Windows.Forms.TextBox
    Friend WithEvents txtHealth_ID As System.Windows.Forms.TextBox
    Friend WithEvents txtdist_id As System.Windows.Forms.TextBox
    Friend WithEvents txt_Pregn_Age As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_Center As System.Windows.Forms.ComboBox
    Friend WithEvents txtcenter_ID As System.Windows.Forms.TextBox
    Friend WithEvents Cmb_Prov As System.Windows.Forms.ComboBox
    Friend WithEvents txtProv_id As System.Windows.Forms.TextBox
    Friend WithEvents Chk_LBLocat As System.Windows.Forms.CheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtdocter As System.Windows.Forms.TextBox
    Friend WithEvents Chk_30Unit As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_60Unit As System.Windows.Forms.CheckBox
    Friend WithEvents txtqty_Baby As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    ''' <summary>
    ''' These are CheckBoxes rather than RadioButtons, so checking one does not clear the other two
    ''' automatically.
    ''' </summary>
    Friend WithEvents Radio1 As System.Windows.Forms.CheckBox
    Friend WithEvents Radio3 As System.Windows.Forms.CheckBox
    Friend WithEvents Radio2 As System.Windows.Forms.CheckBox
#End Region
End Class
