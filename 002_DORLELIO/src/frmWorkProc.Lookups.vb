Imports System.IO

Partial Public Class frmWorkProc
    Inherits System.Windows.Forms.Form

    ''' <summary>Fills the equipment, category (SMS), unit, department and PIC lists of the form.</summary>
    Private Sub setComboList()
        ' Fills the equipment combo and the three category combos from the system database, then
        ' the PIC list from the ship database, reusing one command object across both connections.
        log.DebugFormat("[TRACE] BEGIN : {0}", Reflection.MethodBase.GetCurrentMethod().Name)
        Dim cnn As Object = Nothing
        Dim cmd As Object = Nothing
        Dim sSQL As String

        '機器コード
        cnn = openDatabase(glbCNN_SYSDB)
        ' The command must exist before the SQL text is built, because sqlParam is given the
        ' command along with each name and value.
        Call setCommandObj(cmd, cnn, "")
        sSQL = "SELECT EQUIP_CODE, EQUIP_NAME FROM M_EQUIPMENT "
        sSQL &= "WHERE COMPANY_ID=" & sqlParam(cmd, "COMPANY_ID", glbCompanyID) & " AND SHIP_ID=" & sqlParam(cmd, "SHIP_ID", glbAppInfo.SHIP_ID) & " AND DEPT_CODE='E' AND DORLELIO_USE=TRUE "
        sSQL &= "ORDER BY EQUIP_CODE;"
        ' When INIT_DEPT is 0, the department filter is flipped to every department except E. The
        ' Replace acts on the finished text, which holds only one "='E'".
        If glbAppInfo.INIT_DEPT = 0 Then sSQL = Replace(sSQL, "='E'", "<>'E'")
        Call setCommandObj(cmd, Nothing, sSQL)
        ' setDataAdapter fills cmbDT1, and the object it returns is disposed straight away.
        Call subDispose(setDataAdapter(cmd, cmbDT1))
        ' If the fill left no table, an empty one is bound so that the loop and the binding below
        ' still work.
        If cmbDT1 Is Nothing Then cmbDT1 = New DataTable
        ' Each code for which GetEquipCode returns a non-empty custom code is overwritten with it,
        ' so the combo values are custom codes. Set_WorkProc_View selects by custom code first and
        ' falls back to the stored code.
        For Each dr As DataRow In cmbDT1.Rows
            Dim strCustom As String = ""
            Call GetEquipCode(CStr(dr("EQUIP_CODE")), strCustom)
            If strCustom <> "" Then dr("EQUIP_CODE") = strCustom
        Next
        cmbEquipCode.DisplayMember = "EQUIP_NAME"
        cmbEquipCode.ValueMember = "EQUIP_CODE"
        cmbEquipCode.DataSource = cmbDT1
        cmbEquipCode.DrawMode = DrawMode.OwnerDrawFixed
        ' The drop-down width is built from two measured columns: 8 and then 30 "#" characters in
        ' the combo font, each widened by 4.
        haba3(0) = Me.CreateGraphics.MeasureString(StrDup(8, "#"), cmbEquipCode.Font)
        haba3(0).Width += 4
        haba3(1) = Me.CreateGraphics.MeasureString(StrDup(30, "#"), cmbEquipCode.Font)
        haba3(1).Width += 4
        cmbEquipCode.DropDownWidth = upGetHabaTotal(2, haba3)

        'カテゴリ(SMS)
        If glbAppInfo.DB_TYPE = 0 Then
            sSQL = "SELECT SMS_CODE, (SMS_CODE & ' | ' & SMS_CATEGORY) AS CLST FROM M_SMS "
        Else
            sSQL = "SELECT SMS_CODE, CONCAT(SMS_CODE, ' | ', SMS_CATEGORY) AS CLST FROM M_SMS "
        End If
        ' Parameters left from the equipment query are cleared before sqlParam adds the new ones.
        cmd.Parameters.Clear()
        sSQL &= "WHERE COMPANY_ID=" & sqlParam(cmd, "COMPANY_ID", glbCompanyID) & " ORDER BY SMS_CODE;"
        Call setCommandObj(cmd, Nothing, sSQL)
        Call subDispose(setDataAdapter(cmd, cmbDT2))
        If cmbDT2 Is Nothing Then cmbDT2 = New DataTable
        ' The blank first row lets a category combo show no category.
        Dim blank As DataRow = cmbDT2.NewRow
        blank("SMS_CODE") = ""
        blank("CLST") = ""
        cmbDT2.Rows.InsertAt(blank, 0)
        ' Each SMS combo gets its own copy of the table. Combos bound to the same table in one
        ' form share a position, so picking in one would move the others.
        cmbDT3 = cmbDT2.Copy
        cmbDT4 = cmbDT2.Copy
        haba1(0) = Me.CreateGraphics.MeasureString(StrDup(2, "#"), cmbSMS1.Font)
        ' The code column's width is zeroed, so only the 30-character column sizes the drop-down.
        ' haba2 gets the same two widths.
        haba1(0).Width = 0
        haba1(1) = Me.CreateGraphics.MeasureString(StrDup(30, "#"), cmbSMS1.Font)
        haba1(1).Width += 4
        haba2(0) = haba1(0)
        haba2(1) = haba1(1)
        Dim tables() As DataTable = {cmbDT2, cmbDT3, cmbDT4}
        Dim combos() As ComboBox = {cmbSMS1, cmbSMS2, cmbSMS3}
        For i As Integer = 0 To 2
            combos(i).DisplayMember = "CLST"
            combos(i).ValueMember = "SMS_CODE"
            combos(i).DataSource = tables(i)
            combos(i).DrawMode = DrawMode.OwnerDrawFixed
            combos(i).DropDownWidth = upGetHabaTotal(2, haba1)
        Next
        ' The system database is closed here, before the ship database is opened for the PIC list.
        Call closeDatabase(cnn)

        '単位・担当部門
        cmbUnit.Items.Clear()
        cmbUnit.Items.AddRange(New Object() {"M", "W", "D", "H"})
        cmbDEPT.Items.Clear()
        cmbDEPT.Items.AddRange(New Object() {"D", "E", "R"})

        '担当
        cmbPIC.Items.Clear()
        ' The blank first entry lets the form hold no PIC.
        cmbPIC.Items.Add("")
        cnn = openDatabase(glbCNN_SHPDB)
        cmd.Parameters.Clear()
        sSQL = "SELECT DISTINCT PIC_CODE FROM M_PIC WHERE COMPANY_ID=" & sqlParam(cmd, "COMPANY_ID", glbCompanyID) & " AND SHIP_ID=" & sqlParam(cmd, "SHIP_ID", glbAppInfo.SHIP_ID) & " ORDER BY PIC_CODE;"
        Call setCommandObj(cmd, cnn, sSQL)
        Dim rd As Object = setDataReader(cmd)
        Do While rd.Read
            ' Null or empty PIC codes are skipped, and DISTINCT keeps duplicates out.
            If DECODE_Str(rd.Item("PIC_CODE"), 0) <> "" Then cmbPIC.Items.Add(DECODE_Str(rd.Item("PIC_CODE"), 0))
        Loop
        Call closeDataReader(rd)
        Call closeDatabase(cnn)
        ' cmd is disposed only after both connections are done with it.
        Call subDispose(cmd)
        log.DebugFormat("[TRACE] END : {0}", Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

    ''' <summary>
    ''' The manual files of a kind (1 maintenance, 2 operation, 3 code book, 4 service) registered on
    ''' the plan item (comma list in its M_PLAN column); names without a folder are in INI PATH/PDF.
    ''' </summary>
    Private Function getManualFname(ByVal pKind As Integer, ByVal pEcode As String, ByVal pIcode As String) As String()
        ' Index 0 is empty so that pKind maps straight to a column name. For example, pKind 3
        ' gives "CodeBook".
        Dim columns() As String = {"", "MaintenanceInstruction", "OperationInstruction", "CodeBook", "ServiceInfomation"}
        Dim ret As New List(Of String)
        ' A kind outside 1 to 4 returns an empty array without touching the database.
        If pKind < 1 OrElse pKind > 4 Then Return ret.ToArray
        Dim strE As String = "", strI As String = ""
        ' GetOrgCode turns the given codes into the origin codes that M_PLAN rows are keyed by.
        Call GetOrgCode(pEcode, pIcode, strE, strI)
        Dim cnn As Object = openDatabase(glbCNN_SHPDB)
        Dim cmd As Object = Nothing
        Dim sSQL As String = "SELECT * FROM M_PLAN WHERE COMPANY_ID=" & sqlParamName("COMPANY_ID") & " AND SHIP_ID=" & sqlParamName("SHIP_ID") & " AND DEPT_CODE='E' "
        sSQL &= "AND EQUIP_CODE=" & sqlParamName("EQUIP_CODE") & " AND ITEM_CODE=" & sqlParamName("ITEM_CODE") & ";"
        If glbAppInfo.INIT_DEPT = 0 Then sSQL = Replace(sSQL, "='E'", "<>'E'")
        ' The values are added in the same order as their placeholders appear in the text; keep
        ' the two in step.
        Call setCommandObj(cmd, cnn, sSQL)
        Call addSqlParam(cmd, "COMPANY_ID", glbCompanyID)
        Call addSqlParam(cmd, "SHIP_ID", glbAppInfo.SHIP_ID)
        Call addSqlParam(cmd, "EQUIP_CODE", strE)

        Call addSqlParam(cmd, "ITEM_CODE", strI)
        Dim dt As DataTable = Nothing
        ' The connection and command are released right after the fill, and the table is read
        ' disconnected.
        Call subDispose(setDataAdapter(cmd, dt))
        Call closeDatabase(cnn)
        Call subDispose(cmd)
        ' No row, or a table without the kind's column, leaves the result empty.
        If dt IsNot Nothing AndAlso dt.Rows.Count > 0 AndAlso dt.Columns.Contains(columns(pKind)) Then
            Dim strDir As String = GetINIValue(INI_SECT_PATH, INI_PATH_PDF, "")
            For Each s As String In Split(DECODE_Str(dt.Rows(0)(columns(pKind)), 0), ",")
                If Trim(s) = "" Then Continue For
                ' Blank entries are skipped and each name is trimmed. The rooted test uses
                ' localPath of the name, but the trimmed name itself is what gets stored. For
                ' example, " a.pdf ,,b.pdf" with no PDF folder gives {"a.pdf","b.pdf"}. With
                ' folder "D:\PDF" and a name that is not rooted, the result is "D:\PDF\a.pdf".
                ret.Add(IIf(Path.IsPathRooted(localPath(Trim(s))) OrElse strDir = "", Trim(s), strDir & "\" & Trim(s)))
            Next
        End If
        Return ret.ToArray
    End Function

End Class
