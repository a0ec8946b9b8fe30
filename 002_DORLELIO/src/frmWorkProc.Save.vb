Imports System.Data.Odbc
Imports System.Data.SqlClient

Partial Public Class frmWorkProc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the form to M_PLAN. If no row matches the origin codes it inserts one; otherwise it
    ''' builds one of several UPDATEs chosen by OPTION_FLAG7, an HQS job in mode 1, OPTION_FLAG13
    ''' and SYSMODE. The statement runs in a transaction, and the result is True only after a
    ''' commit. The jump to Only_HQS_Item_Update writes nothing, and the function then returns its
    ''' default, False.
    ''' </summary>
    Public Function saveWorkProc() As Boolean

        log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        Dim cnSHP As Object = Nothing
        Dim cmSHP As Object = Nothing
        Dim rsSHP As Object = Nothing
        Dim adoTrn As Object = Nothing

        Dim SQL As String

        ' With no origin item code set, the origin codes come from the form. The equipment code is
        ' converted with GetOrgEquipCode and the item code is taken as typed.
        If orgItemCode = "" Then
            Call GetOrgEquipCode(cmbEquipCode.SelectedValue, orgEquipCode)
            orgItemCode = txtItemCode.Text
        End If

        '更新前旧綜合コードの検索
        SQL = "SELECT * FROM M_PLAN "
        SQL += "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID & " AND DEPT_CODE='E' "
        SQL += "AND EQUIP_CODE='" & Replace(orgEquipCode, "'", "''") & "' AND ITEM_CODE='" & Replace(orgItemCode, "'", "''") & "';"
        If glbAppInfo.INIT_DEPT = 0 Then
            SQL = Replace(SQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
        End If
        cnSHP = openDatabase(glbCNN_SHPDB)

        Call setCommandObj(cmSHP, cnSHP, SQL)
        ' If the reader cannot be opened, the connection and command are released before the error
        ' is passed on.
        Try
            rsSHP = setDataReader(cmSHP)
        Catch
            Call closeDatabase(cnSHP)
            Call subDispose(cmSHP)
            Throw
        End Try

        ' No matching row means the item is new, so an INSERT is built.
        If Not rsSHP.Read Then
            SQL = "INSERT INTO M_PLAN "
            SQL += "(COMPANY_ID, SHIP_ID, DEPT_CODE, EQUIP_CODE, ITEM_CODE, APPLICATION_FLAG, ITEM_NAME, INTERV, UNIT,"
            SQL += "PIC_CODE, SMS_CODE, SMS_CODE2, SMS_CODE3, WORK_PROCEDURE, WORKER_D, WORKER_S, WORKER_L, EXT_JOB_TYPE, POINTED_INSPECTOR) "
            SQL += "VALUES ("
            SQL += glbCompanyID & ","
            SQL += glbAppInfo.SHIP_ID & ","
            SQL += "'" & Replace(cmbDEPT.Text, "'", "''") & "',"
            SQL += "'" & Replace(orgEquipCode, "'", "''") & "',"
            SQL += "'" & Replace(txtItemCode.Text, "'", "''") & "',"
            ' EditType 1 stores an empty APPLICATION_FLAG. Otherwise an insert stores 'A' and an
            ' update stores 'M'.
            SQL &= IIf(EditType = 1, "'',", "'A',")
            ' These DECODE_Str results go into the SQL without quotes of their own, unlike the
            ' mode 0 calls below, which are wrapped in quotes.
            SQL += DECODE_Str(txtItemName.Text, 2) & ","
            SQL += DECODE_Str(txtInterval.Text, 1) & ","
            SQL += DECODE_Str(cmbUnit.Text, 2) & ","
            SQL += "'" & DECODE_Str(cmbPIC.Text, 0) & "',"
            ' Convert.ToString turns an unselected combo's Nothing into "", so that category is
            ' saved as ''.
            SQL &= "'" & Replace(Convert.ToString(cmbSMS1.SelectedValue), "'", "''") & "',"
            SQL &= "'" & Replace(Convert.ToString(cmbSMS2.SelectedValue), "'", "''") & "',"
            SQL &= "'" & Replace(Convert.ToString(cmbSMS3.SelectedValue), "'", "''") & "',"
            SQL += DECODE_Str(txtWorkProc.Text, 1) & ","
            SQL &= IIf(chkDD.Checked, "True", "False") & ","
            SQL &= IIf(chkSC.Checked, "True", "False") & ","
            SQL &= IIf(chkPH.Checked, "True", "False") & ","
            SQL &= IIf(m_HQSJobEditable, "'HQS_JOB'", "''") & ","
            SQL &= IIf(chkPointedI.Checked, "True", "False") & " "
            SQL &= ");"

        Else
            '20190925 HQS工事のデータ編集時には、HQS項目とHQOの管理項目のみ更新してもらうように仕様変更
            '           また、qPointedInspectorを更新対象にする
            Dim AppFlag7 As String = getOptionValue("OPTION_FLAG7")
            ' An HQS job edited in mode 1 always gets the full update, whatever OPTION_FLAG7
            ' holds.
            If m_HQSJobEditable And glbAppInfo.SYSMODE = 1 Then
                AppFlag7 = "1"
            End If

            If AppFlag7 = "1" Then
                '20160331 附加オプション項目の更新対応
                SQL = "UPDATE M_PLAN SET "
                SQL &= "APPLICATION_FLAG=" & IIf(EditType = 1, "'',", "'M',")
                SQL += "ITEM_NAME=" & DECODE_Str(txtItemName.Text, 2) & ","
                SQL += "INTERV=" & DECODE_Str(txtInterval.Text, 1) & ","
                SQL += "UNIT=" & DECODE_Str(cmbUnit.Text, 2) & ","
                ' DEPT_CODE can change here, while the WHERE clause still finds the row by its old
                ' department filter.
                SQL += "DEPT_CODE='" & Replace(cmbDEPT.Text, "'", "''") & "',"
                SQL += "PIC_CODE='" & DECODE_Str(cmbPIC.Text, 0) & "',"
                SQL &= "SMS_CODE='" & Replace(Convert.ToString(cmbSMS1.SelectedValue), "'", "''") & "',"
                SQL &= "SMS_CODE2='" & Replace(Convert.ToString(cmbSMS2.SelectedValue), "'", "''") & "',"
                SQL &= "SMS_CODE3='" & Replace(Convert.ToString(cmbSMS3.SelectedValue), "'", "''") & "',"
                SQL += "WORK_PROCEDURE=" & DECODE_Str(txtWorkProc.Text, 1) & ","
                SQL &= "WORKER_D=" & IIf(chkDD.Checked, "True", "False") & ","
                SQL &= "WORKER_S=" & IIf(chkSC.Checked, "True", "False") & ","
                SQL &= "WORKER_L=" & IIf(chkPH.Checked, "True", "False") & ","
                SQL &= "POINTED_INSPECTOR=" & IIf(chkPointedI.Checked, "True", "False") & " "
            Else
                ' With OPTION_FLAG13 "1", only the work procedure is written, plus the PIC in
                ' modes 0 and 2.
                If getOptionValue("OPTION_FLAG13") = "1" Then
                    SQL = "UPDATE M_PLAN SET "
                    SQL &= "WORK_PROCEDURE=" & DECODE_Str(txtWorkProc.Text, 1) & " "
                    '20160923 FLEXBLEオプション　PIC更新可
                    Select Case glbAppInfo.SYSMODE
                        Case 0, 2  '0:船側モード、1:HQモード、2:FLEXABLEモード
                            SQL &= ",PIC_CODE='" & DECODE_Str(cmbPIC.Text, 0) & "' "
                        Case Else
                            ' The reader is closed here because the jump skips the close below. In
                            ' mode 1 nothing is written.
                            Call closeDataReader(rsSHP)
                            GoTo Only_HQS_Item_Update
                    End Select
                Else
                    '20160923 FLEXBLEオプション　PIC更新可
                    Select Case glbAppInfo.SYSMODE
                        ' Without either option flag, only the PIC is updated, and only in modes 0
                        ' and 2.
                        Case 0, 2  '0:船側モード、1:HQモード、2:FLEXABLEモード
                            SQL = "UPDATE M_PLAN SET "
                            SQL &= "PIC_CODE='" & DECODE_Str(cmbPIC.Text, 0) & "' "
                        Case Else
                            Call closeDataReader(rsSHP)
                            GoTo Only_HQS_Item_Update
                    End Select
                End If
            End If
            ' No leading space is needed, since every SET branch above ends with one.
            SQL += "WHERE COMPANY_ID=" & glbCompanyID & " AND SHIP_ID=" & glbAppInfo.SHIP_ID

            If glbAppInfo.INIT_DEPT = 0 Then
                SQL &= " AND DEPT_CODE<>'E' "
            Else
                SQL &= " AND DEPT_CODE='E' "
            End If

            ' The row is found by the origin codes; the UPDATE never changes EQUIP_CODE or
            ' ITEM_CODE. A changed item code is handled after the commit.
            SQL += "AND EQUIP_CODE='" & Replace(orgEquipCode, "'", "''") & "' AND ITEM_CODE='" & Replace(orgItemCode, "'", "''") & "';"
        End If

        ' The reader is closed before the same command is reused for the write.
        Call closeDataReader(rsSHP)

        ' Start the transaction
        Try
            adoTrn = setTransaction(cnSHP, cmSHP)
        Catch
            ' If no transaction can be started, resources are released and the error is passed on.
            Call closeDatabase(cnSHP)
            Call subDispose(rsSHP)
            Call subDispose(cmSHP)
            Throw
        End Try
        Try
            ' Execute the query and commit the transaction
            Call setCommandObj(cmSHP, Nothing, SQL)
            log.InfoFormat("[DB] {0}", SQL)
            cmSHP.ExecuteNonQuery()

            adoTrn.Commit()
            ' Clearing the reference after the commit keeps the Catch from rolling back a
            ' committed transaction if AddItemCode throws.
            adoTrn = Nothing

            ' In edit mode 1, a changed item code is passed to AddItemCode with both the origin
            ' and the new codes, outside the transaction.
            If EditMode = 1 Then
                If OldItemCode <> txtItemCode.Text Then
                    '綜合コードの検索、更新、存在しない場合、追加する。
                    Call AddItemCode(orgEquipCode, orgItemCode, cmbEquipCode.SelectedValue, txtItemCode.Text)
                End If
            End If

            '戻り値にTrueを設定
            saveWorkProc = True

        Catch ex As Exception
            ' A failed write is logged and rolled back, and False is returned instead of passing
            ' the error on.
            log.ErrorFormat("[MESSAGE] An exception occurred and the transaction was rolled back.")
            log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
            log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)
            Call WriteTraceLog(Me.Name & " : saveWorkProc()", ex)

            ' Roll back the transaction
            If adoTrn IsNot Nothing Then adoTrn.Rollback()

            '戻り値にFalseを設定
            saveWorkProc = False

        End Try

' Both the normal path and the mode 1 jump end here, where the connection, reader and command are
' released.
Only_HQS_Item_Update:
        Call closeDatabase(cnSHP)
        Call subDispose(rsSHP)
        Call subDispose(cmSHP)
        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

    End Function

End Class
