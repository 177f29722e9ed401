' Saves one checkup visit from the form's controls into AP_Check_list, with related booklet rows
' in AP_Books and AP_Books_Item, and builds the next visit bill number for a booklet. save_item
' first makes sure exactly one AP_Check_list row exists for txtBill_no, either by inserting it or
' by deleting and reinserting it. It then runs a chain of UPDATE statements keyed on that bill
' number, so the base row must be written before them. AutoNumber reads the highest bill number
' already stored for the current office and booklet and writes the next one into txtBill_no. All
' statements go through the shared Conn and LoadRs, and quoted strings from controls and AllUser
' pass through SqlText.
Partial Public Class Frm_Check
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles every single quote so the value can sit inside a '...' SQL literal; for example it's
    ''' becomes it''s.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Each statement runs on its own through Conn, so if one throws, the statements before it have
    ''' already been applied.
    ''' </summary>
    Private Sub save_item()

        Dim xxsql As String
        Dim xxsqlanix As String

        Dim rscheckId1 As ADODB.Recordset
        rscheckId1 = New ADODB.Recordset
        ' The row count chooses between a plain insert and a delete followed by a reinsert of the
        ' same values.
        LoadRs("SELECT bill_no FROM AP_Check_list WHERE bill_no = '" & SqlText(Me.txtBill_no.Text) & "'", rscheckId1)
        If rscheckId1.RecordCount = 0 Then

            ' Weight, both pressures, pregnancy age, uterus height and count go through CDbl, so
            ' empty or non-numeric text in any of them throws while the string is built, before
            ' anything is written.
            Conn.Execute("INSERT INTO AP_Check_list ( Bill_no, Bill_Dt, Stff_Id, Book_id, Bar_Code, M_Name, Mobile," & _
                       " Weight, Blood_Pressure,Blood_Pressure2, Pregn_Age, Uterus_Heigth,Position_ID, Position,Position_Other," & _
                       " HearthBeat,Baby_Move_ID, Baby_Move,      Other_State, Recomment,Docter, Doctor_Place_id,Doctor_Place, Remark,Count_Check,Office	, Get_date, lst_usr, Pc_nm) " & _
                       " VALUES('" & SqlText(Me.txtBill_no.Text) & "', '" & Format(Me.txt_dt.Value, "yyyy-MM-dd") & "', '" & SqlText(Me.txtStff_Id.Text) & "', N'" & SqlText(Me.txtBook_Id.Text) & "', N'" & SqlText(Me.txtBar_Code.Text) & "'," & _
                       " N'" & SqlText(Me.txtName.Text) & "', N'" & SqlText(Me.txt_Mobile.Text) & "', " & CDbl(Me.txt_Weight.Text) & ", " & CDbl(Me.txt_Blood_Pressure.Text) & "" & _
                       ", " & CDbl(Me.txt_Blood_Pressure2.Text) & ", " & CDbl(Me.txt_Pregn_Age.Text) & "," & _
                       " " & CDbl(Me.txt_Uterus_Heigth.Text) & ", N'" & SqlText(Me.txt_Position_ID.Text) & "', N'" & SqlText(Me.txt_Position.Text) & "', N'" & SqlText(Me.txt_Position_Other.Text) & "'," & _
                       " N'" & SqlText(Me.txt_HearthBeat.Text) & "', N'" & SqlText(Me.txt_Baby_Move_ID.Text) & "', " & "" & _
                       "N'" & SqlText(Me.txt_Baby_Move.Text) & "', N'" & SqlText(Me.txt_Other_State.Text) & "', N'" & SqlText(Me.txt_Doc_Remark.Text) & "', N'" & SqlText(Me.txtdocter.Text) & "', N'" & SqlText(Me.txt_Place_ID.Text) & "', N'" & SqlText(Me.txt_Place.Text) & "'" & _
                       ", N'" & SqlText(Me.txtrematk.Text) & "', " & CDbl(Me.txtcount.Text) & ", N'" & SqlText(AllUser.MDST) & "', Getdate(), N'" & SqlText(AllUser.MUserName) & "', '" & SqlText(AllUser.MDServerName) & "')")
            Else

            ' The full insert text is built before the delete, so a failed CDbl conversion stops
            ' the method here and the existing row stays as it was.
            Dim sqlInsert As String = "INSERT INTO AP_Check_list ( Bill_no, Bill_Dt, Stff_Id, Book_id, Bar_Code, M_Name, Mobile," & _
                      " Weight, Blood_Pressure,Blood_Pressure2, Pregn_Age, Uterus_Heigth,Position_ID, Position,Position_Other," & _
                      " HearthBeat,Baby_Move_ID, Baby_Move,      Other_State, Recomment,Docter, Doctor_Place_id,Doctor_Place, Remark,Count_Check,Office	, Get_date, lst_usr, Pc_nm) " & _
                      " VALUES('" & SqlText(Me.txtBill_no.Text) & "', '" & Format(Me.txt_dt.Value, "yyyy-MM-dd") & "', '" & SqlText(Me.txtStff_Id.Text) & "', N'" & SqlText(Me.txtBook_Id.Text) & "', N'" & SqlText(Me.txtBar_Code.Text) & "'," & _
                      " N'" & SqlText(Me.txtName.Text) & "', N'" & SqlText(Me.txt_Mobile.Text) & "', " & CDbl(Me.txt_Weight.Text) & ", " & CDbl(Me.txt_Blood_Pressure.Text) & "" & _
                      ", " & CDbl(Me.txt_Blood_Pressure2.Text) & ", " & CDbl(Me.txt_Pregn_Age.Text) & "," & _
                      " " & CDbl(Me.txt_Uterus_Heigth.Text) & ", N'" & SqlText(Me.txt_Position_ID.Text) & "', N'" & SqlText(Me.txt_Position.Text) & "', N'" & SqlText(Me.txt_Position_Other.Text) & "'," & _
                       " N'" & SqlText(Me.txt_HearthBeat.Text) & "', N'" & SqlText(Me.txt_Baby_Move_ID.Text) & "', " & "" & _
                       "N'" & SqlText(Me.txt_Baby_Move.Text) & "', N'" & SqlText(Me.txt_Other_State.Text) & "', N'" & SqlText(Me.txt_Doc_Remark.Text) & "', N'" & SqlText(Me.txtdocter.Text) & "', N'" & SqlText(Me.txt_Place_ID.Text) & "', N'" & SqlText(Me.txt_Place.Text) & "'" & _
                       ", N'" & SqlText(Me.txtrematk.Text) & "', " & CDbl(Me.txtcount.Text) & ", N'" & SqlText(AllUser.MDST) & "', Getdate(), N'" & SqlText(AllUser.MUserName) & "', '" & SqlText(AllUser.MDServerName) & "')"
            ' Replacing the row returns every column outside the insert list to its default. The
            ' unconditional updates below set Next_Day, Expect_Date, Moving_Service and the yes/no
            ' flags again, but TimeTh, Health_Service and the Anaemic columns are set only when
            ' their controls call for it.
            Conn.Execute("delete from AP_Check_list WHERE bill_no= '" & SqlText(Me.txtBill_no.Text) & "'")
            Conn.Execute(sqlInsert)

            End If

            rscheckId1 = Nothing

        ' When checked, Next_Day is stored as yyyy-MM-dd. Otherwise it is set to NULL, so
        ' unchecking clears a value saved earlier.
        If Me.chk_next_day.Checked = True Then

            Conn.Execute(" UPDATE AP_Check_list SET  Next_Day='" & Format(Me.txt_Next_Day.Value, "yyyy-MM-dd") & "'WHERE Bill_no= '" & SqlText(Me.txtBill_no.Text) & "'")

        Else
            xxsql = " UPDATE AP_Check_list SET  Next_Day =NULL WHERE bill_no= N'" & SqlText(Me.txtBill_no.Text) & "'"
            Conn.Execute(xxsql)

        End If

        ' The expected date is also copied to AP_Books.Birth_Date for the booklet whose Bill_no
        ' equals txtBook_Id. The Else branch clears only the checkup's Expect_Date and leaves
        ' AP_Books untouched.
        If Me.chk_Birth_Date.Checked = True Then

            Conn.Execute(" UPDATE AP_Check_list SET  Expect_Date='" & Format(Me.txt_Birth_Date.Value, "yyyy-MM-dd") & "'WHERE Bill_no= '" & SqlText(Me.txtBill_no.Text) & "'")
            Conn.Execute(" UPDATE AP_Books SET  Birth_Date='" & Format(Me.txt_Birth_Date.Value, "yyyy-MM-dd") & "'WHERE Bill_no= '" & SqlText(Me.txtBook_Id.Text) & "'")
        Else
            xxsqlanix = " UPDATE AP_Check_list SET  Expect_Date =NULL WHERE bill_no= '" & SqlText(Me.txtBill_no.Text) & "'"
            Conn.Execute(xxsqlanix)

        End If
        ' CheckBox2 gates the vaccination step. txt_TimeTh is a list control whose text is the
        ' dose number, written both to the checkup row and to the booklet.
        If Me.CheckBox2.Checked = True Then

            ' CDbl throws here if the dose text is empty or not numeric, after the earlier updates
            ' have already run.
            Conn.Execute(" UPDATE AP_Check_list SET  TimeTh=" & Format(CDbl(Me.txt_TimeTh.Text), "") & "WHERE Bill_no= '" & SqlText(Me.txtBill_no.Text) & "'")
            Conn.Execute(" UPDATE AP_Books SET  Vaccin_No='" & SqlText(Me.txt_TimeTh.Text) & "'WHERE Bill_no= '" & SqlText(Me.txtBook_Id.Text) & "'")
            ' This date is written as MM/dd/yyyy, unlike the yyyy-MM-dd used for AP_Check_list.
            Conn.Execute(" UPDATE AP_Books SET  Vaccin_Date='" & Format(Me.txt_Birth_Date.Value, "MM/dd/yyyy") & "'WHERE Bill_no= '" & SqlText(Me.txtBook_Id.Text) & "'")
            ' Only the entry at index 5, the sixth in the list, sets Vaccin_Check to 1. Any other
            ' index, including -1 when nothing is selected, writes 0.
            If txt_TimeTh.SelectedIndex = 5 Then
                Conn.Execute(" UPDATE AP_Books SET  Vaccin_Check=1WHERE Bill_no= '" & SqlText(Me.txtBook_Id.Text) & "'")
            Else
                Conn.Execute(" UPDATE AP_Books SET  Vaccin_Check=0WHERE Bill_no= '" & SqlText(Me.txtBook_Id.Text) & "'")
            End If

            Dim rscheckId As ADODB.Recordset
            rscheckId = New ADODB.Recordset
            ' Both branches leave exactly one AP_Books_Item row per booklet and dose number, dated
            ' from txt_dt.
            LoadRs("SELECT bill_no FROM AP_Books_Item WHERE Bill_no = '" & SqlText(Me.txtBook_Id.Text) & "' and Vaccin_No= '" & SqlText(Me.txt_TimeTh.Text) & "'", rscheckId)
            If rscheckId.RecordCount = 0 Then

                Conn.Execute("INSERT INTO  AP_Books_Item ( Bill_no, Vaccin_No, Vacin_Date) " & _
                         " VALUES('" & SqlText(Me.txtBook_Id.Text) & "', '" & SqlText(Me.txt_TimeTh.Text) & "', '" & Format(Me.txt_dt.Value, "MM/dd/yyyy") & "')")

            Else
                Conn.Execute("delete from AP_Books_Item WHERE Bill_no= '" & SqlText(Me.txtBook_Id.Text) & "'  and Vaccin_No= '" & SqlText(Me.txt_TimeTh.Text) & "'")
                Conn.Execute("INSERT INTO  AP_Books_Item ( Bill_no, Vaccin_No, Vacin_Date) " & _
                          " VALUES('" & SqlText(Me.txtBook_Id.Text) & "', '" & SqlText(Me.txt_TimeTh.Text) & "', '" & Format(Me.txt_dt.Value, "MM/dd/yyyy") & "')")
            End If

            rscheckId = Nothing
        Else

        End If
        ' The place text must match one of five fixed labels exactly to choose which id and name
        ' pair fills Health_Service. The fourth label stores only the free-text location from
        ' txtLocat and leaves Health_Service_id as it was. Any other text changes neither column.
        If Me.txt_Place.Text = "ໂຮງໝໍສູນກາງ" Then
            Conn.Execute(" UPDATE AP_Check_list SET  Health_Service_id=N'" & SqlText(Me.txtcenter_ID.Text) & "', Health_Service=N'" & SqlText(Me.Cmb_Center.Text) & "'WHERE bill_no= '" & SqlText(Me.txtBill_no.Text) & "'")
        ElseIf Me.txt_Place.Text = "ໂຮງໝໍເມືອງ" Then
            Conn.Execute(" UPDATE AP_Check_list SET  Health_Service_id=N'" & SqlText(Me.txt_Dist_id.Text) & "', Health_Service=N'" & SqlText(Me.Cmb_HDist.Text) & "'WHERE bill_no= '" & SqlText(Me.txtBill_no.Text) & "'")
        ElseIf Me.txt_Place.Text = "ສຸກສາລາ" Then
            Conn.Execute(" UPDATE AP_Check_list SET  Health_Service_id=N'" & SqlText(Me.txtHealth_ID.Text) & "', Health_Service=N'" & SqlText(Me.Cmb_Health.Text) & "'WHERE bill_no= '" & SqlText(Me.txtBill_no.Text) & "'")
        ElseIf Me.txt_Place.Text = "ຢູ່ບ້ານ ຫຼື ສະຖານທີອື່ນ" Then
            Conn.Execute(" UPDATE AP_Check_list SET  Health_Service=N'" & SqlText(Me.txtLocat.Text) & "'WHERE bill_no= '" & SqlText(Me.txtBill_no.Text) & "'")
        ElseIf Me.txt_Place.Text = "ໂຮງໝໍແຂວງ" Then
            Conn.Execute(" UPDATE AP_Check_list SET  Health_Service_id=N'" & SqlText(Me.txtProv_id.Text) & "', Health_Service=N'" & SqlText(Me.Cmb_Prov.Text) & "'WHERE bill_no= '" & SqlText(Me.txtBill_no.Text) & "'")
        Else

        End If

        ' Unchecking writes 0 and NULL, so a location saved earlier is cleared.
        If Me.Chk_LBLocat.Checked = True Then
            Conn.Execute(" UPDATE AP_Check_list SET  Moving_Service_id=1,Moving_Service=N'" & SqlText(Me.txtLocat.Text) & "' WHERE bill_no= '" & SqlText(Me.txtBill_no.Text) & "'")
        Else
            Conn.Execute(" UPDATE AP_Check_list SET  Moving_Service_id=0,Moving_Service=NULL WHERE bill_no= '" & SqlText(Me.txtBill_no.Text) & "'")
        End If

        ' Each of the three options writes its own set of columns, and only when checked. An
        ' unchecked option leaves its columns as they were, which after a delete and reinsert
        ' means the column defaults.
        If Me.Radio1.Checked = True Then
            Conn.Execute(" UPDATE AP_Check_list SET  Anaemic_id=1, Anaemic=N'" & SqlText(Me.Radio1.Text) & "', Anaemic_Nm=N'" & SqlText(Me.txt_Anaemic1.Text) & "' WHERE bill_no= '" & SqlText(Me.txtBill_no.Text) & "'")
        End If
        If Me.Radio2.Checked = True Then
            Conn.Execute(" UPDATE AP_Check_list SET  Anaemic_id2=1, Anaemic2=N'" & SqlText(Me.Radio2.Text) & "', Anaemic_Nm2=N'" & SqlText(Me.txt_Anaemic2.Text) & "' WHERE bill_no= '" & SqlText(Me.txtBill_no.Text) & "'")
        End If
        If Me.Radio3.Checked = True Then
            Conn.Execute(" UPDATE AP_Check_list SET  Anaemic_id3=1, Anaemic3=N'" & SqlText(Me.Radio3.Text) & "', Anaemic_Nm3=N'" & SqlText(Me.txt_Anaemic3.Text) & "' WHERE bill_no= '" & SqlText(Me.txtBill_no.Text) & "'")
        End If

        ' These four flags are always written as 1 or 0, so the stored value follows the checkbox
        ' on every save.
        If Me.Chk_90Unit.Checked = True Then
            Conn.Execute(" UPDATE AP_Check_list SET  Have_90_Unit=1 WHERE bill_no= '" & SqlText(Me.txtBill_no.Text) & "'")
        Else
            Conn.Execute(" UPDATE AP_Check_list SET  Have_90_Unit=0 WHERE bill_no= '" & SqlText(Me.txtBill_no.Text) & "'")
        End If

        If Me.Chk_HIV.Checked = True Then
            Conn.Execute(" UPDATE AP_Check_list SET  HIV=1 WHERE bill_no= '" & SqlText(Me.txtBill_no.Text) & "'")
        Else
            Conn.Execute(" UPDATE AP_Check_list SET  HIV=0 WHERE bill_no= '" & SqlText(Me.txtBill_no.Text) & "'")
        End If

        If Me.chk_CheckHIV.Checked = True Then
            Conn.Execute(" UPDATE AP_Check_list SET  Check_HIV=1 WHERE bill_no= '" & SqlText(Me.txtBill_no.Text) & "'")
        Else
            Conn.Execute(" UPDATE AP_Check_list SET  Check_HIV=0 WHERE bill_no= '" & SqlText(Me.txtBill_no.Text) & "'")
        End If

        If Me.chk_HepB.Checked = True Then
            Conn.Execute(" UPDATE AP_Check_list SET  Check_HepB=1 WHERE bill_no= '" & SqlText(Me.txtBill_no.Text) & "'")
        Else
            Conn.Execute(" UPDATE AP_Check_list SET  Check_HepB=0 WHERE bill_no= '" & SqlText(Me.txtBill_no.Text) & "'")
        End If

    End Sub

    ''' <summary>
    ''' The bill number is the booklet id, a dash and a five-digit counter scoped to the office in
    ''' AllUser.MDST. Two saves that run at the same time can read the same latest number.
    ''' </summary>
    Private Sub AutoNumber()

        ' FrmLogin.CheckBox1 chooses where the counter starts inside the stored bill number, at
        ' character 17 or at character 13, matching a 15- or 11-character booklet id plus the
        ' dash.
        If FrmLogin.CheckBox1.Checked = True Then
            Dim rsauto As ADODB.Recordset
            rsauto = New ADODB.Recordset
            ' DESC ordering on text finds the highest counter only because counters are
            ' zero-padded to the same width.
            LoadRs("SELECT top 1 Bill_no from AP_Check_list  where office=N'" & SqlText(AllUser.MDST) & "' and Book_id=N'" & SqlText(Me.txtBook_Id.Text) & "'   Order by Bill_no DESC", rsauto)
            Dim xNumber As String
            If rsauto.RecordCount <> 0 Then
                ' Worked example: a stored value whose characters from 17 on are 00007 gives Val =
                ' 7, plus 1 is 8, formatted as 00008. Non-numeric text gives Val = 0 and so 00001.
                ' Past 99999 the format produces six digits.
                xNumber = Format(Val(Mid(rsauto.Fields("Bill_no").Value, 17, 21)) + 1, "00000")
            Else
                xNumber = "00001"
            End If
            ' Trim only removes stray spaces. The result overwrites whatever bill number was typed
            ' in.
            Me.txtBill_no.Text = Me.txtBook_Id.Text & "-" & Trim(xNumber.ToString)
        Else

            Dim rsauto As ADODB.Recordset
            rsauto = New ADODB.Recordset
            LoadRs("SELECT top 1 Bill_no from AP_Check_list  where office=N'" & SqlText(AllUser.MDST) & "' and Book_id=N'" & SqlText(Me.txtBook_Id.Text) & "'   Order by Bill_no DESC", rsauto)
            Dim xNumber As String
            ' Same computation as the branch above, except that the counter is read starting at
            ' character 13.
            If rsauto.RecordCount <> 0 Then
                xNumber = Format(Val(Mid(rsauto.Fields("Bill_no").Value, 13, 17)) + 1, "00000")
            Else
                xNumber = "00001"
            End If
            Me.txtBill_no.Text = Me.txtBook_Id.Text & "-" & Trim(xNumber.ToString)
        End If

    End Sub
End Class
