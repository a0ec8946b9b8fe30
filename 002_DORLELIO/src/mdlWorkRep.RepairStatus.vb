' Recomputes the temp-repair and pending-repair flags on one plan record from the repair reports
' for a given equipment code and item code. Three reads of M_REPORT each find the newest report
' that is not marked 'D' and has one of three flags set: temp_repair, pending_repair or
' allpendingcleared. Each read records whether such a report exists and its WORK_DATE. The
' matching M_PLAN row for the current company and ship is then read. An UPDATE, chosen from the
' three found flags and a comparison with the all-cleared date, is run on a second connection.
' Both connections are opened first and closed at the end.
Imports System.Math
Imports DORLELIO.clsFleetSpecs
Imports System.Reflection

Partial Module mdlWorkRep

#Region "修理予定状態を更新"
    ''' <summary>
    ''' 修理予定状態を更新する
    ''' </summary>
    ''' <param name="pEcode">機器コード</param>
    ''' <param name="pIcode">項目コード</param>
    ''' <returns>True = 正常, False = 異常</returns>
    Public Function setRepair(pEcode As String, pIcode As String) As Boolean
        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod().Name)

        '日誌からのフラグを取得
        '計画からのフラグを取得
        Dim Con As Object = Nothing     '接続オブジェクト
        ' A second connection is used only for the plan UPDATE, so that update can run while the
        ' plan reader on Con is still open.
        Dim Con1 As Object = Nothing     '接続オブジェクト
        Dim Cmd As Object = Nothing     'コマンドオブジェクト
        Dim Cmd1 As Object = Nothing    'コマンドオブジェクト
        Dim Rs As Object = Nothing      'レコードセットオブジェクト
        Dim SQL As String = ""          'SQL文     
        ' The three flags start as False and the dates as the default Date. A date is read only
        ' when its flag becomes True, and it is compared only in that case.
        Dim TEMP_REPAIR As Boolean      '調整中修理
        Dim PENDING_REPAIR As Boolean   '要対応修理
        Dim ALLPENDINGCLEARED As Boolean    '全要対応対応済修理
        Dim WorkDate_tr As Date         '調整中開始日
        Dim WorkDate_pr As Date         '要対応開始日
        Dim WorkDate_ac As Date         '全要対応対応済

        ' Single quotes are doubled so that the codes fit inside the quoted string literals built
        ' below.
        pEcode = Replace(pEcode, "'", "''")
        pIcode = Replace(pIcode, "'", "''")

        '接続オープン
        Con = openDatabase(mdlCommonTable.glbCNN_SHPDB)
        Con1 = openDatabase(mdlCommonTable.glbCNN_SHPDB)

        'コマンドオブジェクトの生成 
        setCommandObj(Cmd, Con, "")
        setCommandObj(Cmd1, Con1, "")

        'Sql文を作成する 
        SQL = "SELECT * FROM M_REPORT "
        SQL = SQL & "WHERE COMPANY_ID=" & mdlCommonTable.glbCompanyID & " AND SHIP_ID=" & mdlCommonTable.glbAppInfo.SHIP_ID & " "
        SQL = SQL & "AND  EQUIP_CODE='" & pEcode & "' And Item_CODE='" & pIcode & "' "
        ' The IS NULL test keeps reports with no flag, which a plain <> comparison would drop
        ' because NULL never compares as unequal.
        SQL = SQL & "AND (APPLICATION_FLAG<>'D' OR APPLICATION_FLAG IS NULL) "
        ' Flags are tested as TRUE (-1 in Access, 1 in MySQL). Newest report first, so only the latest matching
        ' report's WORK_DATE is used.
        SQL = SQL & "AND temp_repair = TRUE ORDER BY REPORT_DATE DESC;"

        'SQL文設定 
        setCommandObj(Cmd, Nothing, SQL)
        '(調整中修理を取得)
        'SQL文実行 
        Rs = setDataReader(Cmd)
        '作業周期データの代入 
        If Rs.Read Then
            '仮作業データが見つかった場合
            TEMP_REPAIR = True
            ' Only the first row, which is the newest by REPORT_DATE, is read, so older flagged
            ' reports have no effect.
            WorkDate_tr = Rs.Item("WORK_DATE")
        End If
        'レコードセット解放 
        closeDataReader(Rs)

        SQL = "SELECT * FROM M_REPORT "

        SQL = SQL & "WHERE COMPANY_ID=" & mdlCommonTable.glbCompanyID & " AND SHIP_ID=" & mdlCommonTable.glbAppInfo.SHIP_ID & " "
        SQL = SQL & "AND EQUIP_CODE='" & pEcode & "' And Item_CODE='" & pIcode & "' "
        SQL = SQL & "AND (APPLICATION_FLAG<>'D' OR APPLICATION_FLAG IS NULL) "
        SQL = SQL & "AND pending_repair = TRUE ORDER BY REPORT_DATE DESC;"

        'SQL文設定 
        setCommandObj(Cmd, Nothing, SQL)
        '(要対応修理を取得)
        'SQL文実行 
        Rs = setDataReader(Cmd)
        '作業周期データの代入 
        If Rs.Read Then
            '仮作業データが見つかった場合
            PENDING_REPAIR = True
            WorkDate_pr = Rs.Item("WORK_DATE")
        End If
        'レコードセット解放 
        closeDataReader(Rs)

        SQL = "SELECT * FROM M_REPORT "
        SQL = SQL & "WHERE COMPANY_ID=" & mdlCommonTable.glbCompanyID & " AND SHIP_ID=" & mdlCommonTable.glbAppInfo.SHIP_ID & " "
        SQL = SQL & "AND EQUIP_CODE='" & pEcode & "' AND Item_CODE='" & pIcode & "' "
        SQL = SQL & "AND (APPLICATION_FLAG<>'D' OR APPLICATION_FLAG IS NULL) "
        ' This uses the same filter as the two queries above, but for the all-cleared flag. Its
        ' WORK_DATE is the cut-off that the temp and pending dates are measured against.
        SQL = SQL & "AND allpendingcleared  = TRUE ORDER BY REPORT_DATE DESC;"
        'SQL文設定 
        setCommandObj(Cmd, Nothing, SQL)
        '(全要対応対応済修理を取得)
        'SQL文実行 
        Rs = setDataReader(Cmd)
        '作業周期データの代入 
        If Rs.Read Then
            '仮作業データが見つかった場合
            ALLPENDINGCLEARED = True
            WorkDate_ac = Rs.Item("WORK_DATE")
        End If
        'レコードセット解放 
        closeDataReader(Rs)

        '計画テーブル
        SQL = "SELECT * FROM M_PLAN "
        SQL = SQL & "WHERE DEPT_CODE='E' AND COMPANY_ID=" & mdlCommonTable.glbCompanyID & " AND SHIP_ID=" & mdlCommonTable.glbAppInfo.SHIP_ID & " "
        SQL = SQL & "AND EQUIP_CODE='" & pEcode & "' AND ITEM_CODE='" & pIcode & "';"
        ' When INIT_DEPT is 0, the filter switches to every plan whose department is not 'E'. Any
        ' other value keeps department 'E' only.
        If mdlCommonTable.glbAppInfo.INIT_DEPT = 0 Then
            SQL = Replace(SQL, "DEPT_CODE='E'", "DEPT_CODE<>'E'")
        End If
        'SQL文設定 
        setCommandObj(Cmd, Nothing, SQL)

        'SQL文実行 
        Rs = setDataReader(Cmd)

        ' Only the first plan row returned is updated, even if several match. The eight branches
        ' cover every combination of the three flags, so SQL is always replaced before the WHERE
        ' is appended. Example: with temp on day 10 and all-cleared on day 15, tr < ac, so
        ' TEMP_REPAIR becomes 0. With equal dates, the Else branch keeps TEMP_REPAIR TRUE. In the
        ' all-three case only the temp date is compared.
        If Rs.Read Then
            '計画データが見つかった場合
            '修理中以外はフラグをクリアする
            If TEMP_REPAIR = False And PENDING_REPAIR = False And ALLPENDINGCLEARED = False Then
                'なし
                SQL = "UPDATE M_PLAN SET TEMP_REPAIR=0, PENDING_REPAIR=0 "

            ElseIf TEMP_REPAIR = True And PENDING_REPAIR = False And ALLPENDINGCLEARED = False Then
                '調整中
                SQL = "UPDATE M_PLAN SET TEMP_REPAIR=TRUE, PENDING_REPAIR=0 "

            ElseIf TEMP_REPAIR = False And PENDING_REPAIR = True And ALLPENDINGCLEARED = False Then
                '要対応
                SQL = "UPDATE M_PLAN SET TEMP_REPAIR=0, PENDING_REPAIR=TRUE "

            ElseIf TEMP_REPAIR = False And PENDING_REPAIR = False And ALLPENDINGCLEARED = True Then
                '全要対応終了
                SQL = "UPDATE M_PLAN SET TEMP_REPAIR=0, PENDING_REPAIR=0 "

            ElseIf TEMP_REPAIR = True And PENDING_REPAIR = False And ALLPENDINGCLEARED = True Then
                '要対応、終了
                If WorkDate_tr < WorkDate_ac Then
                    '調整中が終了より先
                    SQL = "UPDATE M_PLAN SET TEMP_REPAIR=0 "
                Else
                    '調整中が終了より後
                    SQL = "UPDATE M_PLAN SET TEMP_REPAIR=TRUE "

                End If
            ElseIf TEMP_REPAIR = False And PENDING_REPAIR = True And ALLPENDINGCLEARED = True Then
                '対応中、終了
                If WorkDate_pr < WorkDate_ac Then
                    '対応中が終了より先
                    SQL = "UPDATE M_PLAN SET PENDING_REPAIR=0 "
                Else
                    '対応中が終了より後
                    SQL = "UPDATE M_PLAN SET PENDING_REPAIR=TRUE "

                End If
            ElseIf TEMP_REPAIR = True And PENDING_REPAIR = True And ALLPENDINGCLEARED = False Then
                '調整中、要対応
                SQL = "UPDATE M_PLAN SET TEMP_REPAIR=TRUE, PENDING_REPAIR=TRUE "

            ElseIf TEMP_REPAIR = True And PENDING_REPAIR = True And ALLPENDINGCLEARED = True Then
                '調整中、要対応、全要対応対応済
                If WorkDate_tr < WorkDate_ac Then
                    '修理中、対応中が全要対応対応済より先
                    SQL = "UPDATE M_PLAN SET TEMP_REPAIR=0, PENDING_REPAIR=0 "
                Else
                    '修理中、対応中が全要対応対応済より後
                    SQL = "UPDATE M_PLAN SET TEMP_REPAIR=TRUE, PENDING_REPAIR=TRUE "

                End If
            End If

            ' The UPDATE is limited to the plan read by Rs. The two mixed-date branches set one
            ' column only and leave the other column as it is.
            SQL = SQL & ("WHERE PLAN_ID=" & Rs.Item("PLAN_ID"))
            setCommandObj(Cmd1, Nothing, SQL)
            log.InfoFormat("[DB] {0}", SQL)
            ' This runs through Cmd1 on Con1 while Rs is still open on Cmd.
            Cmd1.ExecuteNonQuery()
        End If

        'レコードセット解放 
        closeDataReader(Rs)

        '接続クローズ
        closeDatabase(Con)
        closeDatabase(Con1)

        'オブジェクト解放 
        subDispose(Rs)
        ' Rs was already closed above. These calls release the reader and command objects after
        ' both connections are closed.
        subDispose(Cmd)
        subDispose(Cmd1)

        ' There is no error handler, so a failing query raises out of this function. The function
        ' returns True whenever it reaches the end.
        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod().Name)

        '戻り値設定 
        Return True

    End Function

#End Region

End Module
