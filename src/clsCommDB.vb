Imports System.Data.OracleClient
Imports System.IO
Imports System.Xml.Serialization

Namespace clsCommDB

    ''' <summary>
    ''' 共通クラス: 初期設定ファイル、NNS_MATE接続、システム日付
    ''' </summary>
    Public Class mclsCommDB
        ''' <summary>
        ''' 初期設定ファイル名。mstrPATH のフォルダーから読む。
        ''' </summary>
        Public Const C_初期設定 As String = "初期設定.xml"

        ''' <summary>
        ''' Left empty, Path.Combine gives just the file name, so the file is looked for in the
        ''' current directory.
        ''' </summary>
        Public mstrPATH As String = ""
        ''' <summary>
        ''' Until pfc共通開始 succeeds, every field here is Nothing.
        ''' </summary>
        Public Xml初期設定 As New cls初期設定
        ''' <summary>
        ''' One connection is shared. pfcDBOpen opens it, and pfcGetSysdate needs it open.
        ''' </summary>
        Public mcnnMate As New OracleConnection
        Public mcmdMate As New OracleCommand
        Public mintSYSDATE As Integer       'yyyymmdd
        Public mintSYSDATE_Time As Integer  'hhmmss

        '====================================================================================================
        ' 機能：共通開始(初期設定ファイル読込)
        ' 返値：True=読込成功 False=ファイルなし・読込不可
        ' 備考：frmOwner は呼出元フォーム。このプログラムは Nothing を渡す。
        '====================================================================================================
        Public Function pfc共通開始(ByVal frmOwner As Form) As Boolean
            Try
                ' A missing file, a read error or bad XML all end in the Catch. Xml初期設定 is
                ' replaced only after Deserialize returns, so on False it keeps its earlier value.
                Using stm As New FileStream(Path.Combine(mstrPATH, C_初期設定), FileMode.Open, FileAccess.Read)
                    Xml初期設定 = CType(New XmlSerializer(GetType(cls初期設定)).Deserialize(stm), cls初期設定)
                End Using
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        '====================================================================================================
        ' 機能：データベース接続(Xmlオラクルの接続文字列)
        ' 返値：True=接続 False=接続不可
        '====================================================================================================
        Public Function pfcDBOpen() As Boolean
            Try
                ' Call after pfc共通開始, since the connection string comes from the file. Any
                ' failure, such as a bad string or an unreachable server, returns False instead of
                ' throwing.
                mcnnMate.ConnectionString = Xml初期設定.Xmlオラクル
                mcnnMate.Open()
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        '====================================================================================================
        ' 機能：データベースサーバーの日付・時刻を mintSYSDATE(yyyymmdd)、mintSYSDATE_Time(hhmmss) へ
        '====================================================================================================
        Public Sub pfcGetSysdate()
            ' Unlike the two functions above, nothing is caught here, so a closed connection or a
            ' query error reaches the caller. DUAL yields exactly one row, so Rows(0) exists.
            Dim dtb As DataTable = mclsMaster.fncSelect(mcnnMate, New DataTable, "SELECT TO_CHAR(SYSDATE, 'YYYYMMDD') AS YMD, TO_CHAR(SYSDATE, 'HH24MISS') AS HMS FROM DUAL")
            mintSYSDATE = CInt(dtb.Rows(0)("YMD"))
            ' CInt drops leading zeros: 09:05:07 gives "090507" and so 90507.
            mintSYSDATE_Time = CInt(dtb.Rows(0)("HMS"))
        End Sub
    End Class

    ''' <summary>
    ''' 初期設定ファイルの内容(すべて文字列)
    ''' </summary>
    <XmlRoot("初期設定")>
    Public Class cls初期設定
        ''' <summary>
        ''' XmlSerializer reads each public field from the element of the same name under 初期設定. An
        ''' element that is absent leaves its field Nothing.
        ''' </summary>
        Public Xml会社 As String
        Public Xml店舗 As String
        Public Xml名称 As String
        Public Xml端末 As String
        Public Xml端末名称 As String
        Public Xml担当者 As String
        Public Xml複数起動 As String
        Public Xmlオラクル As String
        Public XmlCSV_READ_PATH As String
        Public XmlCSV_READ_PATHLast As String
        Public XmlCSV_READ_Last As String
        Public XmlCSV_WRITE_PATH As String
        Public XmlCSV_WRITE_PATHLast As String
        Public XmlCSV_WRITE_Last As String
        Public XmlEXCEL_PATH As String
        Public XmlPDF_PATH As String
        Public XmlLOG_PATH As String
        Public XmlLOG As String
        Public Xml端末Level As String
        Public Xml担当Level As String
        Public XmlメンテMode As String
        Public Xml実行チェック As String
        Public XmlSuperPassWord As String
        Public XmlPrintNo As String
        Public Xml検索 As String
        Public Xml処理店舗 As String
        Public Xml週開始曜日 As String
        Public Xmlプリンター As String
        Public Xml合計検証 As String
        Public Xml複数実行 As String
        Public Xml履歴実行 As String
        Public XmlMATE As String
        Public Xml発仕分配 As String
        Public Xml伝票変更Pass As String
        Public Xml伝票削除Pass As String
        Public Xml下代表示 As String
    End Class

    ''' <summary>
    ''' 各マスタークラス共通: NNS_MATE接続と共通クラス
    ''' </summary>
    Public Class mclsMaster
        Public mcnnMate As OracleConnection
        Public mobjcommDB As mclsCommDB

        ''' <summary>
        ''' Runs strSQL with its :name markers bound from aobjPARAM, given as name, value, name, value...,
        ''' loads the rows into dtb and returns it.
        ''' </summary>
        Public Shared Function fncSelect(ByVal cnn As OracleConnection, ByVal dtb As DataTable, ByVal strSQL As String, ByVal ParamArray aobjPARAM() As Object) As DataTable
            Dim cmd As New OracleCommand(strSQL, cnn)
            ' Zero arguments skip the loop. An odd count fails on aobjPARAM(i + 1) before any
            ' query runs.
            For i As Integer = 0 To aobjPARAM.Length - 1 Step 2
                cmd.Parameters.AddWithValue(CStr(aobjPARAM(i)), aobjPARAM(i + 1))
            Next
            Using rd As OracleDataReader = cmd.ExecuteReader()
                ' Load appends rows and matches columns by name, adding any missing ones. Columns
                ' already in dtb, such as TSEL in 店舗選択, stay. A fresh list needs dtb cleared
                ' first.
                dtb.Load(rd)
            End Using
            Return dtb
        End Function
    End Class

    ''' <summary>
    ''' CD・NM の一覧を持つ会社別マスター。テーブル名はクラス名の mcls の後(mclsTENPO なら TENPO)。
    ''' </summary>
    Public MustInherit Class mclsIndexMaster
        Inherits mclsMaster
        Public mintKAISYA As Integer
        ''' <summary>
        ''' The initializer uses the runtime subclass's name and strips its first four characters
        ''' whatever they are: mclsTENPO gives TENPO and mclsBUMON gives BUMON. The result is put
        ''' into the SQL text, since a table name cannot be bound.
        ''' </summary>
        Private ReadOnly mstrTABLE As String = Me.GetType().Name.Substring("mcls".Length)

        ''' <summary>
        ''' Refills dtb (CD, NM) in place with the codes and names of company mintKAISYA.
        ''' </summary>
        Public Sub fncSQL_DataTable_Index_Get(ByVal dtb As DataTable)
            ' The instance's own mcnnMate must be set and open. mintKAISYA is bound, while the
            ' table name is not.
            dtb.Clear()
            fncSelect(mcnnMate, dtb, "SELECT CD, NM FROM " & mstrTABLE & " WHERE KAISYA = :KAISYA ORDER BY CD", "KAISYA", mintKAISYA)
        End Sub
    End Class

End Namespace
