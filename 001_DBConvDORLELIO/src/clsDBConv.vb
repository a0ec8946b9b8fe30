' Copies a company record from a source Access database into the conversion target and stores the
' target's company ID in m_COMPANYID. InPath and OutPath must be set before Create_CompanyREC is
' called. The source is DORLELIO_SystemDB.mdb if present, otherwise ADMAXC_DB.mdb. The target is a
' local ADMAXC_DB.mdb created from a template, or the ADMAX_DB connection, depending on g_DBType.
' If no company matches by name, a code is obtained from an input box or an INI file, depending on
' g_RUNType, and the new row's ID is read back; SqlText escapes every literal spliced into these
' statements.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.IO
Imports System.IO.File

Partial Public Class clsDBConv
    Public Event Response As ResponseEventHandler

    Dim m_BOOK As FpSpread = Nothing
    Dim m_TCOL As Integer = 0 'グリッドのカラム数
    Dim m_TROW As Integer = 0 'グリッドのロウ数

    Dim m_CONVF As Boolean = False  '変換フラグ

    Dim m_COMPANYID As Integer
    Dim m_InPath As String
    Dim m_OutPath As String

    Public Property InPath() As String
        Get
            Return m_InPath
        End Get
        Set(ByVal Value As String)
            m_InPath = Value
        End Set
    End Property

    Public Property OutPath() As String
        Get
            Return m_OutPath
        End Get
        Set(ByVal Value As String)
            m_OutPath = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns False when neither source file exists, when no code is obtained, when an INI code is
    ''' too long, or when a target query throws. Exceptions on the source side have no Catch, so
    ''' they propagate after the Finally cleanup.
    ''' </summary>
    Public Function Create_CompanyREC() As Boolean
        Dim conn As Object = Nothing
        Dim command As Object = Nothing
        Dim reader As Object = Nothing
        Dim strConn As String
        Dim sql As String
        Dim Ret As Boolean
        Dim wCOMPANY_NAME As String
        Dim wCOMPANY_CODE As String
        Dim wEXPIRE_DATE As Date
        Dim Isscomp As Boolean

        Ret = True
        wCOMPANY_CODE = ""
        wCOMPANY_NAME = ""
        Isscomp = False

        'SYSTEMDBがあればそこから会社名などを取得する
        If System.IO.File.Exists(m_InPath & "\DORLELIO_SystemDB.mdb") = True Then
            strConn = setStrConn(m_InPath & "\DORLELIO_SystemDB.mdb", 0)
            Isscomp = False
        ElseIf System.IO.File.Exists(m_InPath & "\ADMAXC_DB.mdb") = True Then
            strConn = setStrConn(m_InPath & "\ADMAXC_DB.mdb", 0)
            ' Only the ADMAXC source carries a company code; for the DORLELIO source the code must come
            ' from the user or the INI file.
            Isscomp = True
        Else
            Return False
        End If

        conn = openDatabaseOLEDB(strConn)

        Try
        setCommandObjOLEDB(command, conn, "")

        sql = "SELECT * FROM M_COMPANY;"
        setCommandObjOLEDB(command, Nothing, sql)

        reader = setDataReaderOLEDB(command)
        ' Only the first M_COMPANY row is used. On an empty table the name stays "" and the expire
        ' date keeps its default Date value.
        If reader.Read Then
            wCOMPANY_NAME = reader.Item("COMPANY_NAME")
            wEXPIRE_DATE = reader.Item("EXPIRE_DATE")

            If Isscomp = True Then
                wCOMPANY_CODE = reader.Item("COMPANY_CODE")
            End If
        End If
        Finally
            Call closeDataReaderOLEDB(reader)
            Call closeDatabaseOLEDB(conn)

            subDispose(command)
        End Try

        ' The template is copied only when the target file is missing, so an existing target file
        ' is reused and never overwritten.
        If g_DBType = 0 Then
            If System.IO.File.Exists(m_OutPath & "\ADMAXC_DB.mdb") = False Then
                System.IO.File.Copy(Application.StartupPath & "\Template\ADMAXC_DB.mdb", m_OutPath & "\ADMAXC_DB.mdb")
            End If
            strConn = setStrConn(m_OutPath & "\ADMAXC_DB.mdb", 0)
        Else
            strConn = setStrConn("ADMAX_DB", 1)
        End If

        conn = openDatabase(strConn)
        setCommandObj(command, conn, "")

        Try
            sql = "SELECT * FROM M_COMPANY WHERE COMPANY_NAME='" & SqlText(wCOMPANY_NAME) & "';"
            setCommandObj(command, Nothing, sql)
            ' The first column of the first matching row is taken as the company ID, and a zero
            ' result is treated as no match.
            m_COMPANYID = NULLToZERO(command.ExecuteScalar())

            If m_COMPANYID = 0 Then
                ' The loop repeats only in interactive mode, where an over-long code is cleared
                ' and the user is prompted again. An empty answer, such as cancelling the box,
                ' ends with False.
                Do
                    If g_RUNType = 0 Then
                        If wCOMPANY_CODE = "" Then
                            ' The prompt appears only when the source supplied no code. An ADMAXC
                            ' code longer than 10 characters is cleared below and then triggers
                            ' this prompt.
                            wCOMPANY_CODE = InputBox("会社(" & wCOMPANY_NAME & ")を登録します。" & vbCrLf & _
                                     "会社コードを１０文字以内で入力してください。" & vbCrLf & vbCrLf & _
                                     "*会社コードはアカウントが所属する会社を特定するために使用します。", "会社登録", wCOMPANY_CODE)
                        End If
                    Else
                        ' INI mode re-reads the code from the file on each pass. Because an
                        ' over-long value fails at once, this branch runs at most once.
                        wCOMPANY_CODE = GetINIValue("COMPANY", "CODE", Application.StartupPath & "\DBConvINST.ini")
                    End If

                    If wCOMPANY_CODE = "" Then
                        Ret = False
                        Exit Try
                    End If
                    If wCOMPANY_CODE.Length <= 10 Then
                        Exit Do
                    Else
                        System.Windows.Forms.MessageBox.Show("会社コードは１０文字以内で入力してください。", "会社コード入力", _
                            System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
                        If g_RUNType <> 0 Then
                            Ret = False
                            Exit Try
                        End If
                        wCOMPANY_CODE = ""
                    End If
                Loop

                sql = "INSERT INTO M_COMPANY (COMPANY_NAME, COMPANY_CODE, EXPIRE_DATE) "
                sql = sql & "VALUES ('" & SqlText(wCOMPANY_NAME) & "',"
                sql = sql & "'" & SqlText(wCOMPANY_CODE) & "',"
                ' The local Access target takes a #yyyy/MM/dd# date literal, and the other target
                ' takes the same text in quotes.
                If g_DBType = 0 Then
                    sql = sql & "#" & Format(wEXPIRE_DATE, "yyyy/MM/dd") & "#);"
                Else
                    sql = sql & "'" & Format(wEXPIRE_DATE, "yyyy/MM/dd") & "');"
                End If
                setCommandObj(command, Nothing, sql)
                command.ExecuteNonQuery()

                ' The new ID is looked up by the code just inserted, not by the name.
                sql = "SELECT COMPANY_ID FROM M_COMPANY WHERE COMPANY_CODE='" & SqlText(wCOMPANY_CODE) & "';"
                setCommandObj(command, Nothing, sql)
                m_COMPANYID = NULLToZERO(command.ExecuteScalar())
            End If

        Catch ex As Exception
            Ret = False
        End Try

        Call closeDatabase(conn)

        subDispose(command)

        Create_CompanyREC = Ret
    End Function

    ''' <summary>
    ''' With g_DBType 0, O'Neil becomes O''Neil. For other targets, a\b additionally becomes a\\b.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Dim wValue As String = Microsoft.VisualBasic.Replace(value, "'", "''")
        If g_DBType <> 0 Then
            wValue = Microsoft.VisualBasic.Replace(wValue, "\", "\\")
        End If
        Return wValue
    End Function

End Class
