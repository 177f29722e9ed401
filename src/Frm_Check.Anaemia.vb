' Enables the txt_Anaemic3 input once the Radio3 option becomes selected.
Imports System.Data.OleDb
Imports ADODB

Partial Public Class Frm_Check
    Inherits System.Windows.Forms.Form

    Private Sub Radio3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Radio3.CheckedChanged
  
        ' Only the checked case is handled, so unchecking Radio3 leaves txt_Anaemic3 enabled.
        If Radio3.Checked = True Then
            txt_Anaemic3.Enabled = True

        End If
    End Sub
End Class
