Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Reflection
Imports log4net

''' <summary>
''' Attachments of the work procedure open in frmWorkProc: dlgAttachment over the comma list M_PLAN.ATTACHMENT of its
''' equipment/item, files in glbAttachPATH\WP. Changes are saved to M_PLAN at once.
''' </summary>
Public Class dlgAttachmentWP
    Inherits dlgAttachment
    ''' <summary>
    ''' Logger for the trace and DB lines written by updateAttachment.
    ''' </summary>
    Private Shared ReadOnly log As ILog = LogManager.GetLogger(MethodBase.GetCurrentMethod().DeclaringType)
    ''' <summary>
    ''' Codes that key the M_PLAN row. They are set only in dispAttachList, so it must run before
    ''' updateAttachment, removeStoredFile or usedByOtherPlan reads them.
    ''' </summary>
    Private m_ECode As String = ""
    Private m_ICode As String = ""
    ''' <summary>
    ''' True only when dispAttachList found the M_PLAN row; canEdit requires it.
    ''' </summary>
    Private m_PlanFound As Boolean = False
    '------------------------------------------------------------------------------
    Public Sub New()
        MyBase.New()
        If glbAppInfo.LANG = 1 Then
            Me.Text = "添付ファイル(作業手順)"
        Else
            Me.Text = "Attached files (Work procedure)"
        End If
    End Sub
    '------------------------------------------------------------------------------
    Protected Overrides ReadOnly Property attachFolder As String
        Get
            Return glbAttachPATH & "\WP\"
        End Get
    End Property
    '------------------------------------------------------------------------------
    ' Edit buttons show for AUTHOR other than 5 while frmWorkProc is editing a saved plan row (a new one has no
    ' M_PLAN row yet).
    Protected Overrides Function canEdit() As Boolean
        Return glbAppInfo.AUTHOR <> 5 And frmWorkProc.btnSave.Visible AndAlso m_PlanFound
    End Function
    '------------------------------------------------------------------------------
    ' The change is saved at once, so the stored file is deleted when no other plan row lists it.
    Protected Overrides Sub removeStoredFile(ByVal tf As String)
        ' Works on the selected list entry, whose path is tf followed by the file name. The file
        ' stays on disk while any other equipment/item plan still lists it.
        If usedByOtherPlan(lstAttachment.Items(lstAttachment.SelectedIndex)) = False Then
            File.Delete(tf & lstAttachment.Items(lstAttachment.SelectedIndex))
        End If
    End Sub
    '------------------------------------------------------------------------------
    Protected Overrides Sub dispAttachList()
        Dim cn As Object = Nothing
        Dim cm As Object = Nothing
        Dim dr As Object = Nothing

        lstAttachment.Items.Clear()
        m_PlanFound = False

        ' Fills m_ECode and m_ICode from the equipment selected and the item code typed in
        ' frmWorkProc, before the query binds them.
        Call GetOrgCode(DECODE_Str(frmWorkProc.cmbEquipCode.SelectedValue, 0), frmWorkProc.txtItemCode.Text, m_ECode, m_ICode)
        cn = openDatabase(glbCNN_SHPDB)
        setCommandObj(cm, cn, planSQL("SELECT ATTACHMENT FROM M_PLAN "))
        addPlanParams(cm)
        dr = setDataReader(cm)
        If dr.Read Then
            m_PlanFound = True
            ' The stored list is split on commas; empty entries are skipped and at most cmnItemMax
            ' names are loaded, so "a.pdf,,b.jpg" lists a.pdf and b.jpg.
            For Each fn As String In Split(DECODE_Str(dr.Item("ATTACHMENT"), 0), ",")
                If fn <> "" AndAlso lstAttachment.Items.Count < cmnItemMax Then
                    lstAttachment.Items.Add(fn)
                End If
            Next
        End If
        ' The reader is closed before its connection, then the reader and command are released.
        closeDataReader(dr)
        closeDatabase(cn)
        subDispose(dr)
        subDispose(cm)
        ' After loading, the last entry is selected.
        If lstAttachment.Items.Count > 0 Then
            If lstAttachment.SelectedIndex < lstAttachment.Items.Count Then
                lstAttachment.SelectedIndex = lstAttachment.Items.Count - 1
            End If
        End If

    End Sub
    '------------------------------------------------------------------------------
    Protected Overrides Sub updateAttachment()
        Dim i As Integer

        log.DebugFormat("[TRACE] BEGIN : {0}", MethodBase.GetCurrentMethod().Name)

        Dim cn As Object = Nothing
        Dim cm As Object = Nothing
        Dim lst As String = ""

        ' The list is stored comma-separated in list order.
        For i = 0 To lstAttachment.Items.Count - 1
            ' Items a.pdf and b.jpg build "a.pdf,b.jpg,", and the trailing comma is cut; an empty
            ' list stores an empty string.
            lst = lst & lstAttachment.Items(i) & ","
        Next
        If lst <> "" Then lst = lst.Substring(0, lst.Length - 1)

        cn = openDatabase(glbCNN_SHPDB)
        setCommandObj(cm, cn, planSQL("UPDATE M_PLAN SET ATTACHMENT=@ATTACHMENT "))
        ' @ATTACHMENT is added before the key parameters, matching the order of the placeholders
        ' in the statement.
        cm.Parameters.AddWithValue("@ATTACHMENT", lst)
        addPlanParams(cm)
        log.InfoFormat("[DB] {0}", cm.CommandText)
        ' The whole list replaces ATTACHMENT of the matching plan row or rows, which is how each
        ' add or remove is saved at once.
        cm.ExecuteNonQuery()
        closeDatabase(cn)
        subDispose(cm)

        log.DebugFormat("[TRACE] END : {0}", MethodBase.GetCurrentMethod().Name)
    End Sub
    '------------------------------------------------------------------------------
    Private Function planSQL(ByVal pHead As String) As String
        ' Appends the key of the current plan. INIT_DEPT 0 turns DEPT_CODE='E' into
        ' DEPT_CODE<>'E', so one of the two department sides is addressed.
        Dim sql As String = pHead & "WHERE COMPANY_ID=@COMPANY_ID AND SHIP_ID=@SHIP_ID AND DEPT_CODE='E' AND EQUIP_CODE=@EQUIP_CODE AND ITEM_CODE=@ITEM_CODE;"
        If glbAppInfo.INIT_DEPT = 0 Then
            sql = Replace(sql, "='E'", "<>'E'")
        End If
        Return sql
    End Function
    '------------------------------------------------------------------------------
    Private Sub addPlanParams(ByVal pCmd As Object)
        ' Added in the same order as the placeholders that planSQL writes.
        pCmd.Parameters.AddWithValue("@COMPANY_ID", glbCompanyID)
        pCmd.Parameters.AddWithValue("@SHIP_ID", glbAppInfo.SHIP_ID)
        pCmd.Parameters.AddWithValue("@EQUIP_CODE", m_ECode)
        pCmd.Parameters.AddWithValue("@ITEM_CODE", m_ICode)
    End Sub
    '------------------------------------------------------------------------------
    Private Function usedByOtherPlan(ByVal pFile As String) As Boolean
        Dim cn As Object = Nothing
        Dim cm As Object = Nothing
        Dim rtn As Boolean

        cn = openDatabase(glbCNN_SHPDB)
        ' Counts plan rows of the same company and ship, other than the current equipment/item,
        ' whose ATTACHMENT contains pFile anywhere in its text; no department filter applies.
        setCommandObj(cm, cn, "SELECT COUNT(*) FROM M_PLAN WHERE COMPANY_ID=@COMPANY_ID AND SHIP_ID=@SHIP_ID AND NOT (EQUIP_CODE=@EQUIP_CODE AND ITEM_CODE=@ITEM_CODE) AND ATTACHMENT LIKE @FILE;")
        cm.Parameters.AddWithValue("@COMPANY_ID", glbCompanyID)
        cm.Parameters.AddWithValue("@SHIP_ID", glbAppInfo.SHIP_ID)
        cm.Parameters.AddWithValue("@EQUIP_CODE", m_ECode)
        cm.Parameters.AddWithValue("@ITEM_CODE", m_ICode)
        cm.Parameters.AddWithValue("@FILE", "%" & pFile & "%")
        ' True when at least one such row exists, which stops removeStoredFile from deleting the
        ' shared file.
        rtn = (NULLToZERO(cm.ExecuteScalar) > 0)
        closeDatabase(cn)
        subDispose(cm)
        Return rtn
    End Function
End Class
