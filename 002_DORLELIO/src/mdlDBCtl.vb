Option Strict Off
Option Explicit On

Imports log4net
Imports System.Reflection
Imports System.IO
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports iTextSharp
Imports BackupLib
Imports System.Data.OleDb

''' <summary>
''' Wraps ADO.NET connection, command, reader, adapter and transaction handling so callers use one
''' set of calls whether glbAppInfo.DB_TYPE selects an Access MDB through OLE DB (0) or MySQL (any
''' other value). Objects travel as Object and each branch casts to its provider's type, so callers
''' must pass objects created under the same DB_TYPE.
''' </summary>
Module mdlDBCtl

	'--- 2012.02.15 追加 start --------------------------
	Private ReadOnly log As ILog = LogManager.GetLogger(MethodBase.GetCurrentMethod().DeclaringType)

	'オブジェクト初期化
	Function openDatabase(ByVal p_connStr As String) As Object
		' Stays Nothing when opening fails, because the exception is logged and swallowed; callers
		' must check for Nothing rather than expect an exception.
		Dim retObject As Object = Nothing
		Try
			If glbAppInfo.DB_TYPE = 0 Then  'データベースの種類=MDB

				retObject = openDatabaseOLEDB(p_connStr)
			Else    'MYSQL

				Dim conn As MySqlConnection = New MySqlConnection
				'接続文字列設定
				conn.ConnectionString = p_connStr
				'オープン
				conn.Open()
				retObject = conn
			End If
		Catch ex As System.Exception
			log.ErrorFormat("[MESSAGE] An exception occurred but passed.")
			log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
			log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)

			' StackFrame(1) names the calling method, so the trace log shows who asked for the
			' connection.
			WriteTraceLog(New StackFrame(1).GetMethod.Name & " -> openDataBase()", ex)
		End Try
		'功績終了
		openDatabase = retObject
	End Function

	''' <summary>
	''' Has no catch, so an open failure propagates to the caller; openDatabase swallows it, but
	''' isExistsTableMDB's string overload and MDBTableExists see it.
	''' </summary>
	Function openDatabaseOLEDB(ByVal p_connStr As String) As Object
		'２．ＯＬＥＤＢコネクションオブジェクト作成

		Dim Conn As OleDbConnection = New OleDbConnection(p_connStr)
		'３．データベースオープン
		Conn.Open()
		'功績終了
		openDatabaseOLEDB = Conn
	End Function

	'オブジェクト開放
	Sub closeDatabase(ByVal p_conn As Object)
		' Nothing is ignored; otherwise the connection is closed only when still open and then
		' disposed in both branches.
		If p_conn IsNot Nothing Then
			'データベースの種類=MDB
			If glbAppInfo.DB_TYPE = 0 Then
				'開放
				closeDatabaseOLEDB(p_conn)
			Else    'MYSQL
				Dim conn As MySql.Data.MySqlClient.MySqlConnection = p_conn
				'接続状態確認
				If conn.State = ConnectionState.Open Then
					'クローズ
					conn.Close()
				End If
				'開放
				conn.Dispose()
			End If
			p_conn = Nothing
		End If
	End Sub


	''' <summary>
	''' Also used directly by isExistsTableMDB, whatever DB_TYPE is, because that path always opens
	''' an OleDbConnection.
	''' </summary>
	Sub closeDatabaseOLEDB(ByVal p_conn As Object)
		If p_conn IsNot Nothing Then
			Dim conn As OleDbConnection = p_conn

			'接続状態確認
			If conn.State = ConnectionState.Open Then
				'クローズ
				conn.Close()
			End If
			'開放
			conn.Dispose()

		End If
	End Sub

	''' <summary>
	''' Creates a provider command when p_cmd is Nothing, otherwise reuses it and hands it back
	''' through ByRef. Connection and SQL text are only overwritten when supplied, so a later call
	''' that passes only the text keeps the earlier connection.
	''' </summary>
	Sub setCommandObj(ByRef p_cmd As Object, Optional ByVal p_conn As Object = Nothing, Optional ByVal p_cmdText As String = "")
		Try
			'データベースの種類=MDB
			If glbAppInfo.DB_TYPE = 0 Then
				setCommandObjOLEDB(p_cmd, p_conn, p_cmdText)
			Else    'MYSQL

				' Late-bound conversion from Object; a command of the other provider's type throws
				' here and ends in the catch below, leaving p_cmd unchanged.
				Dim cmd As MySqlCommand = p_cmd
				If cmd Is Nothing Then
					'コマンドオブジェクト生成
					cmd = New MySqlCommand
				End If

				'接続文字列設定
				If p_conn IsNot Nothing Then
					cmd.Connection = p_conn
				End If
				'SQLテキスト設定
				If p_cmdText <> "" Then
					cmd.CommandText = p_cmdText
				End If
				p_cmd = cmd
			End If
		Catch ex As System.Exception
			log.ErrorFormat("[MESSAGE] An exception occurred but passed.")
			log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
			log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)

			' Two trace entries are written: first the SQL text with no exception, then the
			' exception itself.
			WriteTraceLog(New StackFrame(1).GetMethod.Name & " -> setCommandObj()" & vbTab & "SQL Text=" & p_cmdText, Nothing)
			WriteTraceLog(New StackFrame(1).GetMethod.Name & " -> setCommandObj()", ex)

		End Try
	End Sub

	Sub setCommandObjOLEDB(ByRef p_cmd As Object, Optional ByVal p_conn As Object = Nothing, Optional ByVal p_cmdText As String = "")

		Dim cmd As OleDbCommand = p_cmd
		If cmd Is Nothing Then
			'コマンドオブジェクト生成
			cmd = New OleDbCommand
		End If

		'接続文字列設定
		If p_conn IsNot Nothing Then
			cmd.Connection = p_conn
		End If
		'SQLテキスト設定
		If p_cmdText <> "" Then
			cmd.CommandText = p_cmdText
		End If
		p_cmd = cmd
	End Sub

	''' <summary>
	''' Returns Nothing when ExecuteReader fails, since the exception is logged and not rethrown.
	''' </summary>
	Function setDataReader(ByRef p_cmd As Object) As Object
		Dim retDr As Object = Nothing

		Try
			'データベースの種類=MDB
			If glbAppInfo.DB_TYPE = 0 Then
				retDr = setDataReaderOLEDB(p_cmd)
			Else    'MYSQL
				'データレーダーオブジェクト生成
				retDr = CType(p_cmd.ExecuteReader, MySqlDataReader)
			End If

		Catch ex As System.Exception
			log.ErrorFormat("[MESSAGE] An exception occurred but passed.")
			log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
			log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)

			WriteTraceLog(New StackFrame(1).GetMethod.Name & " -> setDataReader()", ex)
		End Try
		setDataReader = retDr

	End Function

	Function setDataReaderOLEDB(ByRef p_cmd As Object) As Object

		'データレーダーオブジェクト生成
		setDataReaderOLEDB = CType(p_cmd.ExecuteReader, OleDbDataReader)
	End Function

	''' <summary>
	''' The reader is closed only while still open, so closing the same reader twice does nothing
	''' the second time; the connection stays open.
	''' </summary>
	Sub closeDataReader(ByRef p_dr As Object)
		If p_dr IsNot Nothing Then
			'データベースの種類=MDB
			If glbAppInfo.DB_TYPE = 0 Then
				closeDataReaderOLEDB(p_dr)
			Else    'MYSQL

				Dim dr As MySqlDataReader = p_dr
				'クローズ
				If dr.IsClosed = False Then
					dr.Close()
				End If
			End If
		End If
	End Sub

	Sub closeDataReaderOLEDB(ByRef p_dr As Object)
		If p_dr IsNot Nothing Then
			Dim dr As OleDbDataReader = p_dr
			'クローズ
			If dr.IsClosed = False Then
				dr.Close()
			End If
		End If
	End Sub

	'〔機能〕  アダプタオブジェクト、データテーブルオブジェクトの設定
	'〔戻値〕  アダプタオブジェクト
	'〔備考〕  なし
	Function setDataAdapter(ByRef p_cmd As Object, ByRef p_dt As DataTable) As Object
		Dim retObject As Object = Nothing

		' p_dt is always replaced by a new DataTable before filling, so any table the caller
		' passed in is dropped, not appended to.
		p_dt = New DataTable
		'データベースの種類=MDB
		If glbAppInfo.DB_TYPE = 0 Then
			retObject = setDataAdapterOLEDB(p_cmd, p_dt)
		Else    'MYSQL

			' The adapter is returned for later reuse, while p_dt holds the query result; for
			' example, a SELECT returning 3 rows leaves 3 rows in p_dt.
			Dim da As MySql.Data.MySqlClient.MySqlDataAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
			'データアダプタオブジェクト設定

			Try
				da.SelectCommand = p_cmd
				'データアダプタオブジェクトとデータテーブルオブジェクトの関連付け
				p_dt.Clear()
				p_dt.Columns.Clear()
				da.Fill(p_dt)
				retObject = da
			Catch ex As System.Exception
				log.ErrorFormat("[MESSAGE] An exception occurred and Dispose (resource release).")
				log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
				log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)
				WriteTraceLog(New StackFrame(1).GetMethod.Name & " -> setDataAdapter(MySQL)", ex)
				' On failure the returned adapter is Nothing and p_dt has been passed to
				' subDispose, so the caller should use neither.
				subDispose(p_dt)
			End Try
		End If

		setDataAdapter = retObject
	End Function

	'〔機能〕  アダプタオブジェクト、データテーブルオブジェクトの設定
	'〔戻値〕  アダプタオブジェクト
	'〔備考〕  なし
	Function setDataAdapterOLEDB(ByRef p_cmd As Object, ByRef p_dt As DataTable) As Object
		Dim retObject As Object = Nothing
		Dim da As OleDbDataAdapter = New OleDbDataAdapter

		p_dt = New DataTable
		'データアダプタオブジェクト設定
		Try
			da.SelectCommand = p_cmd
			'データアダプタオブジェクトとデータテーブルオブジェクトの関連付け
			p_dt.Clear()
			p_dt.Columns.Clear()
			da.Fill(p_dt)
			retObject = da
		Catch ex As System.Exception
			log.ErrorFormat("[MESSAGE] An exception occurred and Dispose (resource release).")
			log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
			log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)
			WriteTraceLog(New StackFrame(1).GetMethod.Name & " -> setDataAdapter(ACCESS)", ex)
			subDispose(p_dt)
		End Try

		setDataAdapterOLEDB = retObject
	End Function

	'〔機能〕  トランザクションの設定 (枝番の新規登録時など ロック用)
	'〔戻値〕  トランザクションオブジェクト
	'〔備考〕  なし
	Function setTransaction(ByRef p_conn As Object, ByRef p_cmd As Object) As Object
		' Starts a transaction on p_conn and attaches it to p_cmd so that the command's statements
		' run inside it; the caller commits or rolls back through the returned object.
		Dim retObject As Object = Nothing

		'データベースの種類=MDB
		If glbAppInfo.DB_TYPE = 0 Then
			retObject = setTransactionOLEDB(p_conn, p_cmd)
		Else    'MYSQL
			Dim tran As MySql.Data.MySqlClient.MySqlTransaction = p_conn.BeginTransaction()
			p_cmd.Transaction = tran
			retObject = tran
		End If

		setTransaction = retObject
	End Function

	'〔機能〕  トランザクションの設定 (枝番の新規登録時など ロック用)
	'〔戻値〕  トランザクションオブジェクト
	'〔備考〕  なし
	Function setTransactionOLEDB(ByRef p_conn As Object, ByRef p_cmd As Object) As Object
		Dim retObject As Object = Nothing

		Dim tran As OleDbTransaction = p_conn.BeginTransaction()
		p_cmd.Transaction = tran
		retObject = tran

		setTransactionOLEDB = retObject
	End Function


	''' <summary>
	''' Builds a Jet text-driver connection string: p_path is a folder, each delimited file in it is
	''' read as a table, and HDR=Yes takes column names from the first line.
	''' </summary>
	Function setConnStrOLEDBCSV(ByVal p_path As String) As String
		Dim connStr As String = ""
		connStr = "Provider=Microsoft.Jet.OLEDB.4.0" _
		   & ";Data Source=" & p_path _
		   & ";Extended Properties=""text;HDR=Yes;FMT=Delimited"""
		Return connStr
	End Function

	''' <summary>
	''' Compacts an MDB into a sibling &lt;name&gt;_tmp.mdb and copies that back over the original;
	''' with MySQL it does nothing and returns True.
	''' </summary>
	Function MDBOptimize(ByRef TargetMDB As String, Optional pPwd As Boolean = True) As Boolean
		'mdb 最適化
		Dim isOK As Boolean

		If glbAppInfo.DB_TYPE <> 0 Then
			Return True
		End If

		' Example: C:\data\ship.mdb gives C:\data\ship_tmp.mdb. A leftover copy is deleted first
		' because compacting needs a target file that does not yet exist.
		Dim TmpTargetMDB = Path.GetDirectoryName(TargetMDB) & "\" & Path.GetFileNameWithoutExtension(TargetMDB) & "_tmp.mdb"
		If System.IO.File.Exists(TmpTargetMDB) Then
			System.IO.File.Delete(TmpTargetMDB)
		End If

		Dim Con, cnnStr As String
		' glbOledbVer 4 selects the Jet 4.0 provider; any other value selects the ACE provider of
		' that version, so 12 gives Microsoft.ACE.OLEDB.12.0.
		If glbOledbVer = 4 Then
			Con = "Provider=Microsoft.Jet.OLEDB." & glbOledbVer & ".0;User ID=Admin;Data Source=" & TargetMDB
			cnnStr = "Provider=Microsoft.Jet.OLEDB." & glbOledbVer & ".0;Locale Identifier=1033;Data Source=" & TmpTargetMDB & ";Jet OLEDB:Engine Type=5"
		Else
			Con = "Provider=Microsoft.ACE.OLEDB." & glbOledbVer & ".0;User ID=Admin;Data Source=" & TargetMDB
			cnnStr = "Provider=Microsoft.ACE.OLEDB." & glbOledbVer & ".0;Locale Identifier=1033;Data Source=" & TmpTargetMDB & ";Jet OLEDB:Engine Type=5"
		End If

		Dim cmpct
		Try
			' The COM object is late bound under Option Strict Off, so CompactDatabase is resolved
			' only at run time.
			cmpct = Activator.CreateInstance(System.Runtime.InteropServices.Marshal.GetTypeFromCLSID(New Guid("DE88C160-FF2C-11D1-BB6F-00C04FAE22DA")))

			' pPwd decides whether both source and target strings carry the database password, and
			' it has to match how the file is protected.
			If pPwd Then
				cmpct.CompactDatabase(Con + ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD",
				 cnnStr + ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD")
			Else
				cmpct.CompactDatabase(Con, cnnStr)
			End If

			isOK = True

		Catch ex As Exception
			log.ErrorFormat("[MESSAGE] An exception occurred but passed.")
			log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
			log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)
			WriteTraceLog(New StackFrame(1).GetMethod.Name & " ->: MDBOptimize()", ex)
			isOK = False
		End Try

		cmpct = Nothing

		' The temp file is copied over the original whenever it exists, even after the catch ran;
		' the return value only says whether CompactDatabase threw.
		If System.IO.File.Exists(TmpTargetMDB) Then
			System.IO.File.Copy(TmpTargetMDB, TargetMDB, True)
			System.IO.File.Delete(TmpTargetMDB)
		End If

		Return isOK
	End Function


	''' <summary>
	''' Opens its own OLE DB connection from the string, looks for a user table named p_TableName,
	''' then closes the connection.
	''' </summary>
	Function isExistsTableMDB(ByVal p_strConn As String, ByVal p_TableName As String) As Boolean

		Dim conn As Object = Nothing
		Dim dt As DataTable = Nothing
		Dim bRet As Boolean = False

		'２．データベース接続
		conn = openDatabaseOLEDB(p_strConn)

		'３．テーブル情報取得
		dt = conn.GetOleDbSchemaTable(System.Data.OleDb.OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})

		For i As Int16 = 0 To dt.Rows.Count - 1
			' TABLE_NAME is compared by exact, case-sensitive string equality; the restriction
			' array {Nothing, Nothing, Nothing, "TABLE"} limits the schema rows to user tables,
			' leaving out views and system tables.
			If dt.Rows(i)("TABLE_NAME").ToString() = p_TableName Then
				bRet = True
				Exit For
			End If
		Next

		'４．データベース切断
		closeDatabaseOLEDB(conn)

		isExistsTableMDB = bRet

	End Function

	''' <summary>
	''' Overload that reuses an already open OleDbConnection and leaves it open for the caller.
	''' </summary>
	Function isExistsTableMDB(ByVal p_conn As Object, ByVal p_TableName As String) As Boolean

		Dim dt As DataTable = Nothing
		Dim bRet As Boolean = False

		'３．テーブル情報取得
		dt = p_conn.GetOleDbSchemaTable(System.Data.OleDb.OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})

		For i As Int16 = 0 To dt.Rows.Count - 1
			If dt.Rows(i)("TABLE_NAME").ToString() = p_TableName Then
				bRet = True
				Exit For
			End If
		Next

		isExistsTableMDB = bRet

	End Function

	''' <summary>
	''' For MDB, p_conn must be an OleDbConnection, and for MySQL a MySqlConnection; errors on the
	''' MySQL path are only logged and give False.
	''' </summary>
	Function isExistsTable(ByVal p_conn As Object, ByVal p_TableName As String) As Boolean
		Dim retBool As Boolean = False
		Dim CmdObj As Object = Nothing
		Dim DataReaderObj As Object = Nothing


		If glbAppInfo.DB_TYPE = 0 Then
			retBool = isExistsTableMDB(p_conn, p_TableName)
		Else    'MYSQL
			'チェッカーSQL文設定
			Dim SQLtxt As String = "SHOW TABLES LIKE @TableName;"
			Try

				Call setCommandObj(CmdObj, p_conn, SQLtxt)
				' SHOW TABLES LIKE treats _ and % as wildcards, so they and the backslash are
				' escaped to match the name literally; log_a is sent as log\_a and no longer
				' matches logxa.
				CmdObj.Parameters.AddWithValue("@TableName", p_TableName.Replace("\", "\\").Replace("_", "\_").Replace("%", "\%"))
				'ＳＱＬ発行
				DataReaderObj = setDataReader(CmdObj)
				' Any returned row means the table exists.
				While DataReaderObj.Read()
					retBool = True
				End While

				Call closeDataReader(DataReaderObj)

			Catch ex As System.Exception
				log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
				log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)
			End Try
		End If

		isExistsTable = retBool
	End Function

	'添付ファイル保存フォルダ作成
	Public Sub CreateAttacheFolder()
		' Sets glbAttachPATH to DB_PATH, company code, ship code and Attachment, and creates it
		' with WP and HQS subfolders; DB_PATH is joined without a separator, so it must already
		' end with one.
		Dim attachFILE As String = ""
		' 添付ﾌｧｲﾙ格納フォルダを作成する
		glbAttachPATH = glbAppInfo.DB_PATH & glbCompanyCODE & "\" & glbAppInfo.SHIP_CODE & "\Attachment"
		If Directory.Exists(glbAttachPATH) = False Then
			Call Directory.CreateDirectory(glbAttachPATH)
		End If
		If Directory.Exists(glbAttachPATH & "\WP") = False Then
			Call Directory.CreateDirectory(glbAttachPATH & "\WP")
		End If
		If Directory.Exists(glbAttachPATH & "\HQS") = False Then
			Call Directory.CreateDirectory(glbAttachPATH & "\HQS")
		End If
		' When option flag 11 is "1", a Report folder is also created beside Attachment.
		If getOptionValue("OPTION_FLAG11") = "1" Then
			attachFILE = glbAppInfo.DB_PATH & glbCompanyCODE & "\" & glbAppInfo.SHIP_CODE & "\Report"
			If Directory.Exists(attachFILE) = False Then
				Call Directory.CreateDirectory(attachFILE)
			End If
		End If
	End Sub
	'チェックシート保存フォルダ作成
	Public Sub CreateCheckSFolder()
		' Sets glbCheckSPATH to the CheckSheet folder under the same company and ship path,
		' creating it if missing.
		glbCheckSPATH = glbAppInfo.DB_PATH & glbCompanyCODE & "\" & glbAppInfo.SHIP_CODE & "\CheckSheet"
		If Not Directory.Exists(glbCheckSPATH) Then
			Call Directory.CreateDirectory(glbCheckSPATH)
		End If
	End Sub

	''' <summary>
	''' Removes alternate data streams from every file in the folder p_Path by running streams -d,
	''' but only when streams.exe is present in the Windows directory; otherwise it does nothing.
	''' </summary>
	Sub unblockFile(ByVal p_Path As String)

		If File.Exists(Environment.GetEnvironmentVariable("SystemRoot") & "\streams.exe") Then

			Dim cmd = CreateObject("Wscript.Shell")
			' p_Path must end with a separator: its last character is dropped to get the working
			' directory, and *.* is appended directly, so C:\in\ gives C:\in and C:\in\*.*.
			cmd.CurrentDirectory = p_Path.Substring(0, p_Path.Length - 1)
			Try
				' Window style 0 runs the command hidden, and without the wait flag Run returns
				' before streams finishes.
				cmd.Run("cmd.exe /c start /NORMAL streams -d """ & p_Path & "*.*""", 0)
			Catch ex As System.Exception
				log.ErrorFormat("[MESSAGE] An exception occurred but passed.")
				log.ErrorFormat("[MESSAGE] Exception occurred. Message :{0}", ex.Message)
				log.ErrorFormat("[TRACE] Exception occurred. StackTrace :{0}", ex.StackTrace)
				Console.WriteLine(New StackFrame(1).GetMethod.Name & " -> unblockFile() " & ex.Message)
			End Try

		End If
	End Sub

	'接続文字列 p_kind 0:MDBファイルのパス 1:MySQLのDB名("ADMAX_DB":システムDB "DORLELIO_DB":船舶DB)
	Function setStrConn(ByVal p_target As String, ByVal p_kind As Integer) As String
		' Kind 0 treats p_target as an MDB path and returns a Jet 4.0 string with the database
		' password; any other kind builds a MySQL string.
		If p_kind = 0 Then
			Return "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & p_target & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
		End If
		' The two logical names, compared case-insensitively, are mapped to real database names
		' from the INI DB section, with the defaults admax_db and dorlelio_db; any other name is
		' used as given.
		Select Case UCase(p_target)
			Case "ADMAX_DB"
				p_target = GetINIValue("DB", "SYSDB", "admax_db")
			Case "DORLELIO_DB"
				p_target = GetINIValue("DB", "SHPDB", "dorlelio_db")
		End Select
		Return "Database=" & p_target & ";Data Source=" & glbAppInfo.MYSQL_DS & ";User Id=" & glbAppInfo.MYSQL_UID & ";Password=" & glbAppInfo.MYSQL_PWD
	End Function

	'MDBファイルにテーブルがあるか (ファイルが無ければ False)
	Function MDBTableExists(ByVal p_mdbPath As String, ByVal p_TableName As String) As Boolean
		' A missing file returns False without opening anything; an existing one is checked
		' through a kind-0 connection string.
		If File.Exists(p_mdbPath) = False Then Return False
		Return isExistsTableMDB(setStrConn(p_mdbPath, 0), p_TableName)
	End Function

End Module
