' Sets up the long-term plan tab on the main form. It fills in the ship title and shows or hides
' the plan buttons. Button visibility depends on the user's authority level in glbAppInfo.AUTHOR,
' two option flags and the system mode. It then loads the plan data through setLongTermPlan. Only
' after that load does it position the grid's active cell and selection on the row stored in
' glbCurrRow.
Imports System.Reflection

Partial Module mdlLTPTab
#Region "Constant"
    Private ReadOnly log As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)
#End Region

#Region " UI Initializing "
    '******************************************************************************
    '  Procedure:    setLTPTab
    '  Description:  Initialize Long Term Plan Tab
    '  Parameters :  None
    '  Returns    :  None
    '******************************************************************************
    Public Sub setLTPTab()
        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod().Name)

        With frmMain
            '---- Ship Title ----
            .lblSHIP_LTP.Text = makeShipTitle(1)

            '-----------------------------------------------
            .btnUpdatePlan_LTPR.Visible = False
            '---- Authorization ----
            Select Case glbAppInfo.AUTHOR

                ' AUTHOR 2 or 3 shows the update-plan button, while 4 and 5 hide it; any other
                ' value leaves its visibility as it was.
                Case 2, 3
                    .btnUpdatePlan_LTP.Visible = True

                Case 4
                    .btnUpdatePlan_LTP.Visible = False

                Case 5
                    .btnUpdatePlan_LTP.Visible = False

            End Select

            If glbAppInfo.AUTHOR <> 5 Then
                ' OPTION_FLAG7 is checked first, so when it is "1" all three edit buttons show
                ' whatever FLAG13 or SYSMODE hold; append is otherwise shown only in SYSMODE 1.
                If getOptionValue("OPTION_FLAG7") = "1" Then
                    .btnModify_LTP.Visible = True
                    .btnAppend_LTP.Visible = True
                    .btnDelete_LTP.Visible = True
                ElseIf getOptionValue("OPTION_FLAG13") = "1" Then
                    .btnModify_LTP.Visible = True
                    If glbAppInfo.SYSMODE = 1 Then
                        .btnAppend_LTP.Visible = True
                    Else
                        .btnAppend_LTP.Visible = False
                    End If
                    .btnDelete_LTP.Visible = False
                Else
                    .btnModify_LTP.Visible = False
                    If glbAppInfo.SYSMODE = 1 Then
                        .btnAppend_LTP.Visible = True
                    Else
                        .btnAppend_LTP.Visible = False
                    End If
                    .btnDelete_LTP.Visible = False
                End If

                ' The approval check changes only Enabled; visibility of btnUpdatePlan_LTP was
                ' already settled by the authority case above.
                If Not chkLTP_UpdateApprove() Then
                    .btnUpdatePlan_LTP.Enabled = False
                Else
                    .btnUpdatePlan_LTP.Enabled = True
                    ' btnUpdatePlan_LTPR is already hidden at the start, so modes 0 and 2 only
                    ' repeat that, and other modes leave it hidden too.
                    Select Case glbAppInfo.SYSMODE
                        Case 0, 2
                            .btnUpdatePlan_LTPR.Visible = False
                    End Select
                End If
            Else
                ' Authority 5 gets a read-only tab with every edit button hidden.
                .btnModify_LTP.Visible = False
                .btnAppend_LTP.Visible = False
                .btnDelete_LTP.Visible = False
            End If

            .opt1Y_LTP.Checked = True
        End With

        ' Column 7's header button takes the configured category title from glbAppOpt.
        CType(frmMain.sprLTP.Sheets(0).ColumnHeader.Cells(0, 7).CellType, FarPoint.Win.Spread.CellType.ButtonCellType).Text = glbAppOpt.strCatTitle '"Category"

        '---- Fetch LTP Data ----
        setLongTermPlan()

        ' Activating column 4 and scrolling it to the top-left brings row 0 into view before the
        ' active cell returns to column 0.
        frmMain.sprLTP.Sheets(0).SetActiveCell(0, 4)
        frmMain.sprLTP.ShowActiveCell(FarPoint.Win.Spread.VerticalPosition.Top, FarPoint.Win.Spread.HorizontalPosition.Left)
        frmMain.sprLTP.Sheets(0).SetActiveCell(0, 0)
        frmMain.sprLTP.Sheets(0).Columns(3).Width = 380
        ' glbCurrRow sets both the active row and a one-cell selection at column 0.
        frmMain.sprLTP.Sheets(0).ActiveRowIndex = glbCurrRow
        frmMain.sprLTP.Sheets(0).AddSelection(glbCurrRow, 0, 1, 1)

        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod().Name)
    End Sub

#End Region

End Module
