' Fills the import/export history grid and its two-series chart for the current system mode. It
' picks that mode's grid, note and chart controls, then clears the grid body. Next it reads up to
' twelve overdue-rate rows from the ship database into grid rows 2 to 13 and colours the rate
' cells by threshold. The chart is then rebuilt from the grid, not from the query, so the grid
' must be filled first. Row 14 is never written here, only recoloured and possibly plotted.
Option Strict Off
Option Explicit On

Imports log4net
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Module mdlMenuTab

    '--------------------------------------------------------------------------------
	' 機能      : IMPORT/EXPORT HISTORY タブの情報設定(在庫)
	'
	' 返り値    : なし
	'
	' 機能説明　: 
	'
	' 備考      :
	'--------------------------------------------------------------------------------
	Public Sub SetImpExpHistory_OutStdg()
       log.DebugFormat("[TRACE] BEGIN : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)

        Dim spr As FpSpread = Nothing
        Dim sheet As SheetView = Nothing
        Dim grp As GroupBox = Nothing
        Dim txt As Label = Nothing
        Dim ctype1 As GeneralCellType = Nothing
        Dim chart As C1.Win.C1Chart.C1Chart = Nothing
        Dim Ret As Object
        Dim cnn As Object = Nothing
        Dim rs As Object = Nothing
        Dim strSQL As String
        Dim Dtl2, Dtl3 As Long

		' SYSMODE must be 0, 1 or 2. Any other value leaves every control Nothing, and the
		' SuspendLayout call below then fails.
		Select Case glbAppInfo.SYSMODE
			Case 0
                spr = frmMain.sprIEHOS_SBS
                sheet = frmMain.sprIEHOS_SBS_Sheet1
                grp = frmMain.grpIEHOSNOTE_SBS
                txt = frmMain.lblOSTNOTE_SBS
                chart = frmMain.chartIEHOS_SBS
			Case 1
                spr = frmMain.sprIEHOS_HQS
                sheet = frmMain.sprIEHOS_HQS_Sheet1
                grp = frmMain.grpIEHOSNOTE_HQS
                txt = frmMain.lblOSTNOTE_HQS
                chart = frmMain.chartIEHOS_HQS
			Case 2
                spr = frmMain.sprIEHOS_PICS
                sheet = frmMain.sprIEHOS_PICS_Sheet1
                grp = frmMain.grpIEHOSNOTE_PICS
                txt = frmMain.lblOSTNOTE_PICS
                chart = frmMain.chartIEHOS_PICS
		End Select

		spr.SuspendLayout()

		'クリア
		For Dtl2 = 2 To 13
			' Clears the twelve data rows (2 to 13) across columns 0 to 7. Row 14 keeps whatever
			' value it already holds.
			For Dtl3 = 0 To 7
				sheet.SetValue(Dtl2, Dtl3, "")
			Next
		Next

		'========================
		' データの取得
		'========================
		Ret = mdlDBCtl.openDatabase(glbCNN_SHPDB)

		' DB_TYPE 0 uses TOP syntax. Otherwise MySQL syntax is used, with LIMIT and the alias
		' MySQL needs on a derived table.
		If (glbAppInfo.DB_TYPE = 0) Then
			strSQL = "SELECT TOP 12 * FROM (" & g_V_OVERDUE_RATE & ") ORDER BY SNO;"
		Else
			strSQL = "SELECT * FROM (" & g_V_OVERDUE_RATE_MySQL & ") AS Q1 ORDER BY Q1.SNO LIMIT 12;"
		End If
		' %C and %S in the view text are replaced with the company and ship identifiers.
		strSQL = Replace(strSQL, "%C", glbCompanyID)
		strSQL = Replace(strSQL, "%S", glbAppInfo.SHIP_ID)
		' For INIT_DEPT 0, plain text replacement turns every ='E' into <>'E' and every _E into
		' _D, wherever they occur in the query.
		If (glbAppInfo.INIT_DEPT = 0) Then
			strSQL = Replace(strSQL, "='E'", "<>'E'")
		End If
		If (glbAppInfo.INIT_DEPT = 0) Then
			strSQL = Replace(strSQL, "_E", "_D")
		End If

		mdlDBCtl.setCommandObj(cnn, Ret, strSQL)
		rs = mdlDBCtl.setDataReader(cnn)
		If (rs.HasRows = True) Then

			' The first record goes in row 2, and each later record in the next row down.
			Dtl2 = 2
			Do While (rs.Read() = True)
				If (glbAppInfo.DB_TYPE = 0) Then
					sheet.SetValue(Dtl2, 0, rs.Item("SNO"))
				Else
                    ' MySQL rows are numbered by position, so row 2 shows "1" and row 3 shows "2".
                    sheet.SetValue(Dtl2, 0, (Dtl2 - 1).ToString())
                End If
                sheet.SetValue(Dtl2, 1, rs.Item("EXPORT_Date"))
				ctype1 = New GeneralCellType
                ctype1.FormatString = glbAppOpt.strDATE_FMT
                sheet.Cells(Dtl2, 1).CellType = ctype1

				sheet.SetValue(Dtl2, 2, NULLToZERO(rs.Item("OVERDUE")))
				sheet.SetValue(Dtl2, 3, NULLToZERO(rs.Item("ALLITEMS")))
				sheet.SetValue(Dtl2, 4, NULLToZERO(rs.Item("RATE")))
				' RATE is a fraction. Below 0.01 is green, 0.01 to under 0.03 blue, and 0.03 to
				' under 0.06 brown. Anything else, including exactly 0.06, is red.
				If (NULLToZERO(rs.Item("RATE")) < 0.01) Then
					'%
					sheet.Cells(Dtl2, 4).ForeColor = Color.Green

				ElseIf (NULLToZERO(rs.Item("RATE")) < 0.03) Then
					sheet.Cells(Dtl2, 4).ForeColor = Color.Blue

				ElseIf (NULLToZERO(rs.Item("RATE")) < 0.06) Then
					sheet.Cells(Dtl2, 4).ForeColor = Color.Brown
				Else
					sheet.Cells(Dtl2, 4).ForeColor = Color.Red
				End If

				sheet.SetValue(Dtl2, 5, NULLToZERO(rs.Item("C_OVERDUE")))
				sheet.SetValue(Dtl2, 6, NULLToZERO(rs.Item("C_ALLITEMS")))
				sheet.SetValue(Dtl2, 7, NULLToZERO(rs.Item("C_RATE")))
				' A positive C_RATE is red; zero or negative is green.
				If (NULLToZERO(rs.Item("C_RATE")) > 0) Then
					sheet.Cells(Dtl2, 7).ForeColor = Color.Red
				Else
					sheet.Cells(Dtl2, 7).ForeColor = Color.Green
				End If

				Dtl2 = Dtl2 + 1
			Loop
		End If

		'データセットクローズ
		closeDataReader(rs)

		'クローズ
		closeDatabase(Ret)

		'オブジェクト開放
		subDispose(rs)
		subDispose(cnn)

		' Row 14 is coloured with the same thresholds, using the value already in its cells.
		If (NULLToZERO(sheet.GetValue(14, 4)) < 0.01) Then
			'%
			sheet.Cells(14, 4).ForeColor = Color.Green

		ElseIf (NULLToZERO(sheet.GetValue(14, 4)) < 0.03) Then
			sheet.Cells(14, 4).ForeColor = Color.Blue
		ElseIf (NULLToZERO(sheet.GetValue(14, 4)) < 0.06) Then
			sheet.Cells(14, 4).ForeColor = Color.Brown
		Else
			sheet.Cells(14, 4).ForeColor = Color.Red
		End If

		If (NULLToZERO(sheet.GetValue(14, 7)) > 0) Then
			sheet.Cells(14, 7).ForeColor = Color.Red
		Else
			sheet.Cells(14, 7).ForeColor = Color.Green
		End If

		'SNO,EXPORT_DATEはイベントを取得しない
		sheet.Cells(0, 0).CanFocus = False
        sheet.Cells(0, 1).CanFocus = False

		' Every cell in rows 1 to 14 is made unfocusable. Together with row 0 columns 0 and 1,
		' this leaves row 0 from column 2 as the place for the active cell set at the end.
		For Dtl2 = 1 To 14
			For Dtl3 = 0 To 7
                sheet.Cells(Dtl2, Dtl3).CanFocus = False
            Next
        Next

		chart.ChartGroups(0).ChartData(0).X.Clear()
		chart.ChartGroups(0).ChartData(0).Y.Clear()
		chart.ChartGroups(0).ChartData(1).X.Clear()
		chart.ChartGroups(0).ChartData(1).Y.Clear()
		' Plotting stops at the first row with a blank SNO cell. X is the row minus 1, so row 2
		' plots at 1. Y is the rate times 100, so 0.025 plots as 2.5, and DBNull plots as 0.
		For Dtl2 = 2 To 14
			If (sheet.Cells(Dtl2, 0).Text = "") Then
				Exit For
			End If
			chart.ChartGroups(0).ChartData(0).X.Add(Dtl2 - 1)
			If (IsDBNull(sheet.Cells(Dtl2, 4).Value)) Then
				chart.ChartGroups(0).ChartData(0).Y.Add(0)
			Else
				chart.ChartGroups(0).ChartData(0).Y.Add((sheet.Cells(Dtl2, 4).Value * 100))
			End If

			chart.ChartGroups(0).ChartData(1).X.Add(Dtl2 - 1)
			If (IsDBNull(sheet.Cells(Dtl2, 7).Value)) Then
				chart.ChartGroups(0).ChartData(1).Y.Add(0)
			Else
				chart.ChartGroups(0).ChartData(1).Y.Add((sheet.Cells(Dtl2, 7).Value * 100))
			End If

		Next Dtl2

		' Passing True forces an immediate layout pass after the bulk cell updates.
		spr.ResumeLayout(True)

        sheet.SetActiveCell(0, 2)
        log.DebugFormat("[TRACE] END : {0}", System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub
End Module
