' Lists the current company's ships in a spread grid with check boxes, and lets the user pick
' ships and a report mode before opening the fleet outstanding form. On load, SetShipList fills
' the grid from the M_SHIP table, and the all check box sets every row. On OK, SetCheckedShipID
' rebuilds targetShipList from the checked rows, and the next form opens only if at least one ship
' is in it. reportMode is read from the radio buttons each time it is queried.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Public Class dlgSelectShip

    Private Enum clmShips As Integer
        CHK
        ID
        SNAME
    End Enum
    Public Enum FleetConditionMode
        OUTSTANDING
        OVERDUE
    End Enum
    ''' <summary>
    ''' Keyed by the combined "SHIP_ID,SHIP_CODE" text from the hidden ID column, with the ship name
    ''' as value, and rebuilt on each OK click.
    ''' </summary>
    Private l_targetShipList = New Generic.Dictionary(Of String, String)

    Public Property targetShipList As Generic.Dictionary(Of String, String)
        Get
            Return l_targetShipList
        End Get
        Set(ByVal value As Generic.Dictionary(Of String, String))
            l_targetShipList = value
        End Set
    End Property

    Public ReadOnly Property reportMode As FleetConditionMode
        Get
            If radioOutstanding.Checked Then
                Return FleetConditionMode.OUTSTANDING
            Else
                Return FleetConditionMode.OVERDUE
            End If
        End Get
    End Property
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        If glbAppInfo.LANG = 1 Then
            setJText(Me, "未実施作業(全船)", True, 0)
            setJText(Me.chkBox_ALL, "全て", True, 0)
            setJText(Me.btn_cancel, "キャンセル", True, 0)
            setJText(Me.radioOutstanding, "期日超過", True, 0)
            setJText(Me.radioOverdue, "期日接近", True, 0)
        End If

    End Sub

    Private Sub dlgSelectShip_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call SetShipList()
        ' Setting False fires CheckedChanged only if the box was checked, and that handler would
        ' then clear every row's check.
        chkBox_ALL.Checked = False
    End Sub

    Private Sub btn_cancel_Click(sender As Object, e As EventArgs) Handles btn_cancel.Click
        Me.Close()
    End Sub

    Private Sub btn_ok_Click(sender As Object, e As EventArgs) Handles btn_ok.Click
        Call SetCheckedShipID()
        ' With nothing checked the dialog stays open.
        If targetShipList.Count > 0 Then
            Me.Close()
            frmFleetOutstanding.ShowDialog(Me)
        End If
    End Sub
    Private Sub btn_output_Click(sender As Object, e As EventArgs)

        Call SetCheckedShipID()
        If l_targetShipList.Count > 0 Then
        End If
    End Sub
    Private Sub SetCheckedShipID()
        ' clear list data
        targetShipList.Clear()
        ' 船名チェックボックスがオンになっている船名を取得
        With sprSHIP_LIST.Sheets(0)


            For intR As Int16 = 0 To .RowCount - 1
                ' A row that was never checked holds Nothing, which converts to False here, so
                ' only checked rows are added. Two rows with the same ID text would make Add
                ' throw.
                If .GetValue(intR, clmShips.CHK) Then

                    l_targetShipList.Add(.GetValue(intR, clmShips.ID), .GetValue(intR, clmShips.SNAME))


                End If
            Next intR
        End With
    End Sub

    Public Sub SetShipList()
        Dim spr As FpSpread = Nothing
        ' 船主管理テーブルより選択された船主の所有船舶を取得
        Dim strSQL As String = "SELECT * FROM M_SHIP WHERE COMPANY_ID=" & glbCompanyID & " AND SYSTEM_FLAG1=TRUE ORDER BY SHIP_NAME;"

        spr = sprSHIP_LIST
        spr.SuspendLayout()
        Dim rtn As Long
        With spr.Sheets(0)
            Dim idx As Long = .ActiveRowIndex
            .Columns(clmShips.ID).Visible = False
            ' Dropping all rows first makes a repeated call replace the list instead of appending
            ' to it.
            .RowCount = 0

            ' sets background color and visible
            '船名取得
            .AlternatingRows(1).BackColor = System.Drawing.ColorTranslator.FromOle _
                            (RGB(255, 255, 192))
            Dim cn = openDatabase(glbCNN_SYSDB)
            Dim cmd As Object = Nothing : setCommandObj(cmd, cn, strSQL)
            Dim dr As Object = setDataReader(cmd)
            If dr.HasRows Then
                rtn = 0
                Do While dr.Read

                    ' The grid grows by one row per record. For the first record rtn is 0, so
                    ' RowCount becomes 1 and the values go into row 0.
                    .RowCount = rtn + 1
                    'Value = ID(2ケタ) + "," + CODE(3ケタ)
                    .SetValue(rtn, clmShips.ID, dr.Item("SHIP_ID") & "," & dr.Item("SHIP_CODE"))
                    .SetValue(rtn, clmShips.SNAME, dr.Item("SHIP_NAME"))

                    rtn += 1
                Loop
            End If
            closeDataReader(dr)
            closeDatabase(cn)

            subDispose(dr)
            subDispose(cmd)


            ' Assumes the name column already has a GeneralCellType. Making it read-only keeps
            ' names from being edited while the check column still works.
            CType(.Columns.Item(clmShips.SNAME).CellType, GeneralCellType).ReadOnly = True
        End With
        spr.ResumeLayout(True)
    End Sub
    Private Sub chkBox_ALL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBox_ALL.CheckedChanged
        Dim bln_ALL As Boolean = chkBox_ALL.Checked
        ' Get Ship Names.
        With sprSHIP_LIST.Sheets(0)
            For intR As Int16 = 0 To .RowCount - 1
                .SetValue(intR, clmShips.CHK, bln_ALL)
            Next intR
        End With
    End Sub

    Private Sub sprSHIP_LIST_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprSHIP_LIST.CellDoubleClick

        ' Cancelling the double click stops the grid from entering edit mode on the cell.
        e.Cancel = True

    End Sub


End Class
