Option Strict Off
Option Explicit On

'共通テーブル(画面のスプレッド列: clmShipList / clmLTP の列と同じ)
Partial Module mdlCommonTable

    ''' <summary>
    ''' These names all refer to clmShipList indexes, and several share one index: COLSHIP_NUM and
    ''' COL_SHIP_NO are both NO. Changing clmShipList renumbers them all together.
    ''' </summary>
    Public Const COLSHIP_NUM As Integer = clmShipList.NO
    Public Const COLSHIP_SHIP_CODE As Integer = clmShipList.SCODE
    Public Const COLSHIP_MARK_OD_LTP As Integer = clmShipList.OV
    Public Const COLSHIP_SHIP_ID As Integer = clmShipList.ID
    Public Const COLSHIP_DATACHECK As Integer = clmShipList.PICS
    Public Const COLSHIP_SELCHK As Integer = clmShipList.SEL
    Public Const COL_SHIP_NO As Integer = clmShipList.NO
    Public Const COL_SHIP_NAME As Integer = clmShipList.SNAME
    Public Const COL_SHIP_ABR As Integer = clmShipList.SCODE
    Public Const COL_SHIP_OP_YMD_SHIP As Integer = clmShipList.DELIV
    Public Const COL_SHIP_ID As Integer = clmShipList.ID
    Public Const COL_SHIP_WAIHI_KAI_STAT As Integer = clmShipList.PICS
    Public Const COL_SHIP_WAIHI_KAI_SEL As Integer = clmShipList.SEL

    'スプレッドの列
    Public Enum SS_LTP_COL
        ''' <summary>
        ''' The values come from clmLTP, so the columns follow its layout.
        ''' </summary>
        ACTIVE = clmLTP.TOP
        ROW_TYPE = clmLTP.EquipCode
        PIC = clmLTP.DEPT
        REP_CAT = clmLTP.SMS
    End Enum
    Public Enum SS_STP_COL
        ''' <summary>
        ''' CHK and REP_ICON share the same value, and so do ROW_TYPE and REP_TYPE. Select Case
        ''' cannot tell them apart, and ToString returns only one of the names.
        ''' </summary>
        CHK = clmLTP.TOP
        REP_ICON = clmLTP.TOP
        ROW_TYPE = clmLTP.EquipCode
        REP_TYPE = clmLTP.EquipCode
        PLAN_ID = clmLTP.ItemCode
        PIC = clmLTP.DEPT
        REP_CAT = clmLTP.SMS
    End Enum
    Public Enum COLUMNS_TAB_SHIP
        SHIP_NO = clmShipList.SCODE
        LTP_DATE = clmShipList.DELIV
        MARK_OD_LTP = clmShipList.OV
        MARK_ALERT = clmShipList.PN
        MARK_AUTOIMPEXP = clmShipList.IMPORT
        SHIP_ID = clmShipList.ID
        IS_EXIST = clmShipList.PICS
    End Enum
    Public Enum COLUMNS_TAB_WR_IMP_EXP_HISTORY
        ''' <summary>
        ''' These positions are fixed numbers and do not follow clmShipList or clmLTP.
        ''' </summary>
        SNO = 0
        IMPORT_DATE = 1
        EXPORT_DATE = 2
        EXPORT_TERM = 3
        STATUS = 4
        WRECK_DATE = 5
        TAIKI_DATE = 6
    End Enum
    Public Enum COLUMNS_TAB_LTP_IMP_EXP_HISTORY
        SNO = 0
        IMPORT = 1
        EXPORT = 2
        UPDATED = 3
        BY_1 = 4
        APPROVED = 5
        BY_2 = 6
    End Enum
    Public Enum WH_COL
        ''' <summary>
        ''' Gaps between the numbers are columns that have no name here.
        ''' </summary>
        EQUIP_CODE = 2
        ITEM_CODE = 3
        WORK_DATE = 8
        REPORT_ID = 21
    End Enum
    Public Enum WK_COL
        WORK_DATE = 0
        REPORT_ID = 11
    End Enum
    Public Enum eWP
        ''' <summary>
        ''' eWP copies WK_COL, so changing a WK_COL value changes eWP too.
        ''' </summary>
        WORK_DATE = WK_COL.WORK_DATE
        REPORT_ID = WK_COL.REPORT_ID
    End Enum

End Module
