' Holds the designer-side part of a Windows Forms dialog: the control fields that the rest of the
' class wires up, an ADODB recordset created with each form instance, a constructor that runs
' InitializeComponent, and a Dispose override. The override releases the designer's component
' container before the base form cleans up.
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_baby_Check
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A new recordset is created for every form instance when fields initialize, before the
    ''' constructor body runs; nothing here opens or closes it.
    ''' </summary>
    Dim rs As New ADODB.Recordset

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is disposed only on an explicit Dispose (disposing True), not from
            ' finalization, and the Nothing check covers a container that was never assigned.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally guarantees the base form still disposes even if releasing the container
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in the class attach to these controls' events.
    ''' </summary>
    Friend WithEvents txtMother_Powdered As System.Windows.Forms.ComboBox
    Friend WithEvents txtUrine_Comment As System.Windows.Forms.TextBox
    Friend WithEvents chk_EatMil1 As System.Windows.Forms.CheckBox
    Friend WithEvents txtBaby_State_id As System.Windows.Forms.TextBox
    Friend WithEvents txtEyes_ID As System.Windows.Forms.TextBox
    Friend WithEvents txtNavel_id As System.Windows.Forms.TextBox
    Friend WithEvents txtUrine_id As System.Windows.Forms.TextBox
    Friend WithEvents txtExcrements_Id As System.Windows.Forms.TextBox
    Friend WithEvents txtMother_Powdered_ID As System.Windows.Forms.TextBox
    Friend WithEvents txtMother_Powdered_Com As System.Windows.Forms.TextBox
    Friend WithEvents Cmb_Prov As System.Windows.Forms.ComboBox
    Friend WithEvents txtProv_id As System.Windows.Forms.TextBox
    Friend WithEvents txtcenter_ID As System.Windows.Forms.TextBox
    Friend WithEvents Cmb_Center As System.Windows.Forms.ComboBox
    Friend WithEvents txtLocat As System.Windows.Forms.TextBox
    Friend WithEvents txt_Dist_id As System.Windows.Forms.TextBox
    Friend WithEvents Cmb_HDist As System.Windows.Forms.ComboBox
    Friend WithEvents Lab_Hdist As System.Windows.Forms.Label
    Friend WithEvents Cmb_Health As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LBHS As System.Windows.Forms.Label
    Friend WithEvents Chk_LBLocat As System.Windows.Forms.CheckBox
End Class
