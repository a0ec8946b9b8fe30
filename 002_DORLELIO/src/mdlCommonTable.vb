Option Strict Off
Option Explicit On

'共通テーブル(グローバル変数・定数・列挙体)
Module mdlCommonTable

#Region "構造体"
    'アプリケーション情報
    Public Structure typAppInfo
        ''' <summary>
        ''' Besides the meanings listed, the run-hour tab hides its Update button when this holds 1,
        ''' so that button is not offered in HQS mode.
        ''' </summary>
        Dim SYSMODE As Integer          '0:SBS 1:HQS 2:PICS
        Dim SYSTYPE As Integer          '1:ADMAX その他:CMAXS
        Dim DB_TYPE As Integer          '0:MDB その他:MySQL
        Dim LANG As Integer             '0:English 1:Japanese
        Dim TITLE As String             'メッセージボックスのタイトル
        Dim TITLE_L As String           'メイン画面のタイトル
        Dim TITLE_L2 As String          '帳票フッター・文書名
        Dim USER As String
        Dim PASS As String
        ''' <summary>
        ''' A value of 5 also hides the run-hour Update button, whatever SYSMODE is.
        ''' </summary>
        Dim AUTHOR As Integer           '2:管理者 3:承認 4:入力 5:参照
        Dim DB_PATH As String           '末尾は"\"
        ''' <summary>
        ''' Passed as the SHIP_ID parameter of the run-hour and LC-A queries and updates, always
        ''' together with glbCompanyID as COMPANY_ID.
        ''' </summary>
        Dim SHIP_ID As Integer
        ''' <summary>
        ''' Starts the names of the LC-A plan-table and run-hour files, followed by "_D" or "_E"
        ''' according to INIT_DEPT.
        ''' </summary>
        Dim SHIP_CODE As String
        Dim SHIP_DB As String           '船舶MDBのパス
        ''' <summary>
        ''' When 0, the run-hour and LC-A code replaces DEPT_CODE='E' with DEPT_CODE&lt;&gt;'E' in
        ''' its SQL, so it works on every row whose department code is not 'E'. The LC-A file prefix
        ''' then uses "D" instead of "E".
        ''' </summary>
        Dim INIT_DEPT As Integer        '0:甲板部 1:機関部
        Dim INIT_PIC As String
        Dim SPICS_LINK As Boolean
        Dim MYSQL_DS As String
        Dim MYSQL_UID As String
        Dim MYSQL_PWD As String
        Dim IMO_NO As String
    End Structure

    'オプション情報 (getControlOption で設定)
    Public Structure typAppOpt
        Dim strDATE_FMT As String
        Dim strDATE_MSK As String
        Dim strYM_FMT As String
        Dim strCatTitle As String
        Dim strSTP_TITLE As String
        Dim valCOUNT_METHOD As Integer  '0:標準 1:逆カウント
        Dim valGUID_VIEW As Integer
        Dim valWR_INTV As Integer       '1:月次 その他:週次
    End Structure

    'フィルター条件
    Public Structure typFilter
        Dim Enable As Boolean
        Dim StrWhere As String
    End Structure

    'ソート条件
    Public Structure typSortCondition
        Dim Key As Integer              '-1:未使用
        Dim Asc As Boolean
    End Structure

    Public Structure typSort
        Dim Enable As Boolean
        Dim Key As String
        ''' <summary>
        ''' The array is empty until it is allocated; glbSort below creates it with three entries.
        ''' </summary>
        Dim Condition() As typSortCondition
    End Structure
#End Region

#Region "グローバル変数"
    ''' <summary>
    ''' typAppInfo is a structure, so assigning glbAppInfo to a local variable copies it, and
    ''' changes to that copy do not reach the global.
    ''' </summary>
    Public glbAppInfo As typAppInfo
    Public glbAppOpt As typAppOpt
    Public glbCompanyID As Integer
    Public glbCompanyCODE As String = ""
    ''' <summary>
    ''' M_EQUIPMENT is read and written through this system connection string, while M_PLAN and
    ''' M_REPORT go through glbCNN_SHPDB. The run-hour save opens both and holds one transaction on
    ''' each.
    ''' </summary>
    Public glbCNN_SYSDB As String = ""
    Public glbCNN_SHPDB As String = ""
    Public glbCNN_IMPDB As String = ""
    Public glbINIPATH As String = ""
    Public glbAttachPATH As String = ""
    Public glbCheckSPATH As String = ""
    ''' <summary>
    ''' The LC-A run-hour import stores its message text here before logging and showing it, so the
    ''' last message can still be read after the call.
    ''' </summary>
    Public glbMSG As String = ""
    Public gclsMessageBox As clsMessageBox
    ''' <summary>
    ''' The run-hour code saves this flag, sets it to True while it writes to controls or grid
    ''' cells, and then restores the saved value. A nested call therefore leaves the outer caller's
    ''' setting in place.
    ''' </summary>
    Public glbSkipEvnt As Boolean
    Public glbselSHIP As Integer
    Public glbOledbVer As Integer = 4
    Public glbEquipLen As Integer = 8
    Public glbAutoImpFlg As Boolean
    Public glbAutoExpFlg As Boolean
    Public glbFooterTxtOriginalPlan As String = ""
    Public glbFooterTxtTroubleReport As String = ""
    Public glbSN2Enable As Boolean
    ''' <summary>
    ''' Computed once when the module is initialized, from the offset in effect at that moment, so a
    ''' later daylight-saving change does not update it. The run-hour tab uses it to turn the picked
    ''' update date into a DateTimeOffset for Sea-Navi.
    ''' </summary>
    Public glbUtcOffset As TimeSpan = TimeZoneInfo.Local.GetUtcOffset(Now)
    ''' <summary>
    ''' Like glbUtcOffset, this is fixed when the module is initialized, so later changes to
    ''' CurrentCulture are not reflected.
    ''' </summary>
    Public glbLCL As String = IIf(Globalization.CultureInfo.CurrentCulture.LCID = 1041, "Japan", "en-US")
    Public glbAdminMode As Boolean
    Public glbMaxTRHistoryNum As Integer = 10

    'メイン画面の状態
    Public glbBrinkMode As Integer
    Public glbTimerCnt As Integer
    Public glbTabChangeAction As Integer
    Public glbLTP_UP As Integer
    Public glbCurrRow As Integer
    Public glbCurrTopRow As Integer
    Public glbFilter As typFilter
    Public glbPICFilter As typFilter
    ''' <summary>
    ''' New typSortCondition(2) {} allocates indexes 0 to 2, which gives three conditions from the
    ''' start. Each starts with Key 0 and Asc False, because structure fields default to zero
    ''' values. An entry meant to count as unused must therefore be set to -1 explicitly.
    ''' </summary>
    Public glbSort As typSort = New typSort With {.Condition = New typSortCondition(2) {}}
    Public glbIndicateClick As Boolean
    Public glbShipOpenMode As Integer
    Public glbPrintMode As Integer
    Public glbOutStdMode As Integer
    Public glbprocNo As Integer

    '画面間の受け渡し
    Public glbWorkProcOpenMode As Integer
    Public glbWorkProcOpenEvent As Integer
    Public glbWorkRepOpenMode As Integer
    Public glbWorkRepOpenEvent As Integer
    Public glbWorkReportType As Integer
    Public glbPrintOptOpenMode As Integer
    Public glbHQSJob As Boolean
    Public glbTRNewReport As Boolean
    Public glbNextDueDateSave_1st As Date

    '帳票の範囲・条件
    Public glbStartNo As Integer
    Public glbEndNo As Integer
    Public glbEquipCode As String = ""
    Public glbItemCode As String = ""
    Public glbSerial As Long
    Public glbCritical As Integer
    Public glbChart As Integer
    Public glbExpPeriodF As Date
    Public glbExpPeriodT As Date
    Public glbImpPeriodF As Date
    Public glbImpPeriodT As Date
#End Region

#Region "定数"
    Public Const FILENAME_DBPMSC As String = "PMSC_DB_xxx.mdb"
    Public Const INI_SECT_SYSTEM As String = "SYSTEM"
    Public Const INI_INIT_DEPT As String = "INIT_DEPT"
    Public Const INI_SECT_PATH As String = "PATH"
    Public Const INI_PATH_PDF As String = "PDF"
    Public Const INI_SECT_LCA As String = "LCA"
    Public Const INI_LCA_USE As String = "USE"
    Public Const OPTION_FLAG10 As String = "OPTION_FLAG10"

    'システムモード
    Public Const SBS_MODE As Integer = 0
    Public Const HQS_MODE As Integer = 1
    Public Const PICS_MODE As Integer = 2
    Public Const SHIP_MODE As Integer = 0
    Public Const SHORE_MODE As Integer = 1
    Public Const ALL_MODE As Integer = 2

    'DB種別・言語・部署
    Public Const DB_TYPE_MDB As Integer = 0
    Public Const JAPAN_LANG As Integer = 1
    Public Const DEPT_DECK As Integer = 0
    Public Const DEPT_ENG As Integer = 1

    '作業手順・作業報告の表示モード
    Public Const LTP_TAB As Integer = 0
    Public Const STP_TAB As Integer = 1
    Public Const WP_SEL_VIEW As Integer = 0
    Public Const WP_MOD_VIEW As Integer = 1
    Public Const WP_NEW_VIEW_PLN As Integer = 2
    Public Const WP_NEW_VIEW_CMP As Integer = 3
    Public Const REPORT_STP As Integer = 1
    Public Const EDIT_NEW_MODE As Integer = 1
    Public Const EDIT_MODIFY_MODE As Integer = 2
    Public Const EDIT_APPROVE_MODE As Integer = 3
    Public Const EDIT_COMMENT_MODE As Integer = 4
    Public Const EDIT_JOBPROC_MODE As Integer = 5
    Public Const STD_WORKREPORT As Integer = 0
    Public Const FREE_WORKREPORT As Integer = 1

    'タブ・列
    Public Const TAB_SHORT_TERM_PLAN As Integer = 2
    Public Const COLOUTSTDG_PRT As Integer = 2
    Public Const COLOUTSTDG_EXP As Integer = 5
    Public Const WORKH_C_DUE_DATE As Integer = 2
    Public Const WORKH_C_ELEMENT_ID As Integer = 9
    Public Const WPCHANGE_C_ID As Integer = 1
#End Region

#Region "列挙体"
    'システムモード (0:SBS 1:HQS 2:PICS)
    Public Enum enmSYSMODE
        SYSMODE_SBS = 0
        SYSMODE_HQS = 1
        SYSMODE_PICS = 2
    End Enum
    ''' <summary>
    ''' WR, TQ and T100 share the values of SBS, HQS and PICS. A comparison cannot tell them apart,
    ''' and ToString may return either name.
    ''' </summary>
    Public Enum enuSYSMODE
        SBS = 0
        HQS = 1
        PICS = 2
        WR = 0
        TQ = 1
        T100 = 2
    End Enum
    ''' <summary>
    ''' ENG_SHIP and CMSS likewise share the values of SYSMODE_SB and SYSMODE_HQ.
    ''' </summary>
    Public Enum EnumSysMode
        SYSMODE_SB = 0
        SYSMODE_HQ = 1
        SYSMODE_SP = 2
        ENG_SHIP = 0
        CMSS = 1
    End Enum
    Public Enum E_SYSMODE
        PLAN = 0
        CONFIRM = 1
        DEMO = 2
    End Enum
    Public Enum SYSTEM_MODE
        SYS_MODE_SBS = 0
        SYS_MODE_HQ = 1
        SYS_MODE_PIC = 2
    End Enum
    Public Enum MODE
        ADMIN_MODE = 0
        HQ_MODE = 1
        SHIP_MODE = 2
    End Enum
    Public Enum SysDiv
        Ship = 0
        Head_Office = 1
        PIC = 2
    End Enum
    Public Enum VslMode
        PERSONAL_MODE = 0
        HEAD_QUATER_MODE = 1
        PICS_MODE = 2
    End Enum
    ''' <summary>
    ''' Here 0 is _HQS and 1 is _SHIP, unlike enmSYSMODE. A glbAppInfo.SYSMODE value cast to this
    ''' enum therefore does not keep its meaning.
    ''' </summary>
    Public Enum SYSMODE
        _HQS = 0
        _SHIP = 1
        _MANILA = 2
    End Enum
    ''' <summary>
    ''' The same applies here: 0 is HEAD and 1 is VESSEL.
    ''' </summary>
    Public Enum AppSysMode
        VESSEL = 1
        HEAD = 0
        ALL = 2
    End Enum
    Public Enum APPMODE
        NORMAL = 0
        PS_MANAGE = 2
    End Enum
    '船側(SBS/PICS)は運転時間を取込みで上書きしない
    Public Enum eSYSMODE
        IPMS = 0
        AEMS = 2
    End Enum
    Public Enum SYSTYPE
        AOS = 1
    End Enum

    'DB種別 (0:MDB その他:MySQL)
    Public Enum EnumDBType
        DBTYPE_MDB = 0
        DBTYPE_MYSQL = 1
    End Enum
    Public Enum enuDBTYPE
        MASTER = 0
    End Enum
    Public Enum CONNECT_TYPE
        CONNECT_ACCESS = 0
    End Enum
    Public Enum clsDORLELIO_TYPE
        Access = 0
    End Enum
    Public Enum MainDBType
        OLEDB = 0
    End Enum
    Public Enum DBServerType
        ORACLE = 0
    End Enum
    Public Enum DB_KIND
        DB_TYPE_SQLSVR = 0
    End Enum

    '言語 (0:English 1:Japanese)
    Public Enum enumLang
        English = 0
        Japanese = 1
    End Enum
    Public Enum enuLANG
        EN = 0
        JP = 1
    End Enum
    Public Enum LANG_TYPE
        ENG = 0
        JPN = 1
    End Enum
    ''' <summary>
    ''' Because the enum is nested in a class, it is referenced as PUB.SLNG.
    ''' </summary>
    Public Class PUB
        Public Enum SLNG
            ENGLISH = 0
            JAPANESE = 1
        End Enum
    End Class

    '権限 (2:管理者 3:承認 4:入力 5:参照)
    Public Enum AUTHOR_DIV
        AUTHOR_SYS = 2
        AUTHOR_GEN = 3
        AUTHOR_MNG = 4
        AUTHOR_OBS = 5
    End Enum
    Public Enum USER_AUTHOR
        ADMIN = 2
        EDITOR = 3
        BRIDGE = 4
        VIEWER = 5
    End Enum
    Public Enum Authority
        Manager = 2
        Manager_re = 3
        ONE = 4
        TWO = 5
    End Enum
    ''' <summary>
    ''' There are members only for 3 and 5, so casting an AUTHOR value of 2 or 4 gives an unnamed
    ''' value.
    ''' </summary>
    Public Enum UserAuthority
        Manger = 3
        Captain = 5
    End Enum

    '部署 (0:甲板部 1:機関部)
    Public Enum DEPT_CLASS
        DK = 0
        EG = 1
    End Enum
    Public Enum DEPT_DEF
        DEPT_NON_USER = 0
    End Enum
    Public Enum EnumCrewDepartment
        Deck = 0
        Engine = 1
    End Enum

    '作業報告の表示モード
    Public Enum E_OPENMODE
        NORMAL = 0
        ADD = 1
        MODIFY = 2
        APPROVE = 3
        CONFIRM = 4
    End Enum
    Public Enum WorkRepEditModeX
        BrowserVessel = 0
        RegistVessel = 1
        ModifiedVessel = 2
        ApprovalVessel = 3
        ConfirmVessel = 4
    End Enum
    Public Enum EditMode
        Edit = 2
        Repair = 5
    End Enum
    Public Enum EnumOpenMode
        NewMode = 0
        EditMode = 1
    End Enum
    Public Enum WorkReportType
        RepairReport = 0
        FreeReport = 1
    End Enum
    ''' <summary>
    ''' Repair is 1 and FreeRepair is 0, the opposite of WorkReportType and of
    ''' STD_WORKREPORT/FREE_WORKREPORT. Values must be converted when passed between these types.
    ''' </summary>
    Public Enum DorlelioWorkRepType
        Repair = 1
        FreeRepair = 0
    End Enum
    Public Enum EnumWorkRepTab
        Repair = 0
    End Enum

    'メイン画面
    Public Enum EnumMainTab
        LTP_ShipPlan = 2
        LTP_CndMaintenance = 5
    End Enum
    Public Enum EnumOpeMode
        OPEMODE_ADD = 0
        OPEMODE_EDT = 1
    End Enum
    Public Enum EnumOutputMode
        OUT_PRINT = 0
        OUT_EXPORT = 1
    End Enum
    Public Enum EnumPrintMode
        PRTMODE_SHIP = 1
    End Enum
    Public Enum EnumProcNo
        prcMasterMainte = 1
    End Enum

    'OPTION_FLAG4 の値
    Public Class PmConst
        Public Enum NUM_FIXEDOPF4
            CREATE_MONTHLY_RA_RETURN_TYPE_DATA = 1
            CREATE_MONTHLY_REPORT_TYPE_DATA = 2
        End Enum
    End Class
#End Region

End Module
