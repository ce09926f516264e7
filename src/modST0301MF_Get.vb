' Loads code/name lists from the Oracle database into module-level DataTables and can bind each
' one to a ComboBox that shows its NM column. Every list has a CD column, made the primary key
' when the table is first created, and an NM column. Each later call refills the same table,
' either through a master object's fncSQL_DataTable_Index_Get or through fncGet_DataTable with SQL
' built here. Each loader passes the company code gintIni会社, either into the master object or into
' the WHERE clause. The store, supplier, staff and department loaders also copy their rows into
' separate tables on mobjDENP_Get, and fncGetNM_MyTable later turns a code into its name by
' primary-key lookup in any loaded table.
Option Explicit On

Imports System.Data.OracleClient
Imports ST0301.clsCommDB
Module modST0301MF_Get

    ''' <summary>
    ''' Name that fncGetNM_MyTable returns when a table is loaded but has no row with the requested
    ''' code. A table that was never created gives "" instead.
    ''' </summary>
    Public Const C_NM_NG As String = "未登録"

    Public gdtbTENPO As DataTable '-- 店舗
    Public gdtbSIIRE As DataTable '-- 仕入先
    Public gdtbTANTO As DataTable '-- 担当者
    Public gdtbBUMON As DataTable '-- 部門
    Public gdtbKIKAK(7 - 1) As DataTable '-- 企画
    Public gdtbKIKAK_0 As DataTable '-- 企画(項目名)
    Public gdtbSIZE As DataTable '-- サイズ
    Public gdtbCOLOR As DataTable '-- カラー
    Public gdtb季節 As DataTable
    Public gdtb品番区分名 As DataTable  '-- 品番区分
    Public gdtbLABEL As DataTable  '-- ラベル 
    Public gdtb事業部 As DataTable  '-- 事業部 
    Public gdtbMaker As DataTable  '-- メーカー

    '********************************************************************************
    '*  [機能]  マスター名を取得し、コンボボックスにセットする
    '*  [名称]  subMF_Index_Get_Tenpo()、subMF_Index_Get_Siire()、subMF_Index_Get_Tanto()
    '********************************************************************************
    Public Sub subMF_Index_Get_Tenpo(Optional ByRef ctrl As ComboBox = Nothing)
        Dim keys(1 - 1) As DataColumn

        ' The table is built only on the first call. CD is made the primary key so that Rows.Find
        ' in fncGetNM_MyTable can look rows up by code. Later calls reuse and refill this same
        ' table, so any control already bound to it stays bound.
        If gdtbTENPO Is Nothing Then
            gdtbTENPO = New DataTable
            keys(0) = gdtbTENPO.Columns.Add("CD", GetType(Int32))
            gdtbTENPO.PrimaryKey = keys
            gdtbTENPO.Columns.Add("NM", GetType(String))
        End If

        ' The company code is set on the master object before the shared table is handed to it to
        ' fill.
        With gobjTenpo
            .mintKAISYA = gintIni会社
            .fncSQL_DataTable_Index_Get(gdtbTENPO)
        End With

        ' Clone copies only the schema, including the CD key. The loop then imports each row
        ' through the default view, so mobjDENP_Get gets its own table whose rows stay as they are
        ' when this table is refilled later.
        mobjDENP_Get.gdtbTENPO = gdtbTENPO.Clone
        Dim dv As DataView = gdtbTENPO.DefaultView
        Dim drv As DataRowView
        For Each drv In dv
            mobjDENP_Get.gdtbTENPO.ImportRow(drv.Row)
        Next

        ' The combo is bound to the shared table itself, not a copy, so a later refill shows in
        ' the control. With no control passed, only the tables are loaded.
        If Not ctrl Is Nothing Then
            With ctrl
                .DataSource = gdtbTENPO
                .DisplayMember = "NM"
            End With
        End If

    End Sub

    ''' <summary>
    ''' Follows the same steps as subMF_Index_Get_Tenpo for gdtbSIIRE, including the copy into
    ''' mobjDENP_Get.
    ''' </summary>
    Public Sub subMF_Index_Get_Siire(Optional ByRef ctrl As ComboBox = Nothing)
        Dim keys(1 - 1) As DataColumn

        If gdtbSIIRE Is Nothing Then
            gdtbSIIRE = New DataTable
            keys(0) = gdtbSIIRE.Columns.Add("CD", GetType(Int32))
            gdtbSIIRE.PrimaryKey = keys
            gdtbSIIRE.Columns.Add("NM", GetType(String))
        End If

        With gobjSiire
            .mintKAISYA = gintIni会社
            .fncSQL_DataTable_Index_Get(gdtbSIIRE)
        End With

        mobjDENP_Get.gdtbSIIRE = gdtbSIIRE.Clone
        Dim dv As DataView = gdtbSIIRE.DefaultView
        Dim drv As DataRowView
        For Each drv In dv
            mobjDENP_Get.gdtbSIIRE.ImportRow(drv.Row)
        Next

        If Not ctrl Is Nothing Then
            With ctrl
                .DataSource = gdtbSIIRE
                .DisplayMember = "NM"
            End With
        End If

    End Sub

    Public Sub subMF_Index_Get_Tanto(Optional ByRef ctrl As ComboBox = Nothing)
        Dim keys(1 - 1) As DataColumn

        If gdtbTANTO Is Nothing Then
            gdtbTANTO = New DataTable
            ' The key column is Int64 here, unlike the Int32 CD columns of the other fixed lists.
            keys(0) = gdtbTANTO.Columns.Add("CD", GetType(Int64))
            gdtbTANTO.PrimaryKey = keys
            gdtbTANTO.Columns.Add("NM", GetType(String))
        End If

        With gobjTanto
            .mintKAISYA = gintIni会社
            .fncSQL_DataTable_Index_Get(gdtbTANTO)
        End With

        mobjDENP_Get.gdtbTANTO = gdtbTANTO.Clone
        Dim dv As DataView = gdtbTANTO.DefaultView
        Dim drv As DataRowView
        For Each drv In dv
            mobjDENP_Get.gdtbTANTO.ImportRow(drv.Row)
        Next

        If Not ctrl Is Nothing Then
            With ctrl
                .DataSource = gdtbTANTO
                .DisplayMember = "NM"
            End With
        End If

    End Sub

    '********************************************************************************
    '*  [機能]     : TABLE[BUMON]から部門データ取得
    '*  [引数]     : ctrl = Comboboxコントロール
    '*  [戻り値]   : なし
    '********************************************************************************
    Public Sub subMF_Index_Get_Bumon(Optional ByRef ctrl As ComboBox = Nothing)

        ' An upper bound of 0 gives the same one-element array as the 1 - 1 form used elsewhere.
        Dim KEYS(0) As DataColumn

        If gdtbBUMON Is Nothing Then
            gdtbBUMON = New DataTable
            KEYS(0) = gdtbBUMON.Columns.Add("CD", GetType(Int32))
            gdtbBUMON.PrimaryKey = KEYS
            gdtbBUMON.Columns.Add("NM", GetType(String))
        End If

        With gobjBumon
            .mintKaisya = gintIni会社
            .fncSQL_DataTable_Index_Get(gdtbBUMON)
        End With

        mobjDENP_Get.gdtbBUMON = gdtbBUMON.Clone
        Dim dv As DataView = gdtbBUMON.DefaultView
        Dim drv As DataRowView
        For Each drv In dv
            mobjDENP_Get.gdtbBUMON.ImportRow(drv.Row)
        Next

        If Not ctrl Is Nothing Then
            With ctrl
                .DataSource = gdtbBUMON
                .DisplayMember = "NM"
            End With
        End If
    End Sub

    '********************************************************************************
    '*  [機能]    : TABLE[SNAME]からデータを取得し、ComboBoxコントロールに設定する
    '*  [引数]   : ByRef   dtb        データ格納用DataTable
    '*              ByVal   intMainKey コンボボックスで選択されたリストの「名称１」
    '*              ByRef   ctrl       設定先ComboBoxコントロール
    '********************************************************************************
    Public Sub subMF_Index_Get_その他名(ByRef dtb As DataTable, ByVal intMainKey As Integer, Optional ByRef ctrl As ComboBox = Nothing)
        Dim keys(1 - 1) As DataColumn
        Dim longSName As Long = 1
        Dim longSName2 As Long = 0

        ' dtb is ByRef, so a caller that passes an unset variable gets the newly built table back
        ' in that variable. A table that already exists is reused as it is.
        If dtb Is Nothing Then
            dtb = New DataTable
            keys(0) = dtb.Columns.Add("CD", GetType(Integer))
            dtb.PrimaryKey = keys
            dtb.Columns.Add("NM", GetType(String))
        End If

        ' The table, the selected main key and the two fixed numbers go to
        ' gobjSName.fncMainDBTable. Unlike the fixed master loaders, nothing is copied into
        ' mobjDENP_Get.
        With gobjSName
            .mintKaisya = gintIni会社
            .fncMainDBTable(dtb, intMainKey, longSName, longSName2)
        End With

        If Not ctrl Is Nothing Then
            With ctrl
                .DataSource = dtb
                .DisplayMember = "NM"
            End With
        End If
    End Sub

    Public Function fncGetNM_MyTable(ByVal dtb As DataTable, ByVal objCD As Object) As String
        Dim aobjKE(1 - 1) As Object
        Dim dr As DataRow
        Dim strNM As String = C_NM_NG

        ' A missing table gives "", but a loaded table without the code gives C_NM_NG. For
        ' example, an absent code looked up in gdtbTENPO returns C_NM_NG, while passing Nothing
        ' returns "".
        If dtb Is Nothing Then
            Return ""
        End If

        ' Find takes key values in primary-key order. Every table built here has the single key
        ' CD, so one element is enough. The table must have a primary key, or Find throws.
        aobjKE(0) = objCD
        dr = dtb.Rows.Find(aobjKE)
        If Not dr Is Nothing Then
            Return dr.Item("NM").ToString
        Else
            Return strNM
        End If

    End Function


    '********************************************************************************
    '*  [機能]  対象の部門の企画項目名リスト(KIKAKMEIS=0)をビューに取得する
    '*
    '*  [引数]  引数１：対象部門の部門CD(ByVal)
    '*          引数２：設定先ComboBoxコントロール(ByRef)
    '********************************************************************************
    Public Sub subMF_Index_Get_KIKAK_NM0(ByVal intBumon As Integer, Optional ByRef ctrl As ComboBox = Nothing)
        Dim keys(1 - 1) As DataColumn
        Dim strSQL As String

        If gdtbKIKAK_0 Is Nothing Then
            gdtbKIKAK_0 = New DataTable
            ' CD is a String column here, unlike the numeric keys of the master lists.
            keys(0) = gdtbKIKAK_0.Columns.Add("CD", GetType(String))
            gdtbKIKAK_0.PrimaryKey = keys
            gdtbKIKAK_0.Columns.Add("NM", GetType(String))
        End If

        strSQL = ""
        ' NVL turns a NULL code into 0 and a NULL name into a single space, so no row has an empty
        ' CD or NM. ORDER BY 1 sorts on the CD column.
        strSQL = strSQL & " SELECT NVL(KIKAKCD, " & "0" & ") AS CD" _
                        & ", NVL(NM, " & "' '" & ") AS NM"
        strSQL = strSQL & " FROM KIKAK"
        strSQL = strSQL & " WHERE KAISYA = " & gintIni会社.ToString
        strSQL = strSQL & "   AND BUMON  = " & intBumon.ToString
        strSQL = strSQL & "   AND KIKAKMEIS = 0"
        strSQL = strSQL & " ORDER BY 1 "

        ' The Boolean result is not used. If the query fails, the table is left cleared.
        Call fncGet_DataTable(strSQL, gdtbKIKAK_0)

        If Not ctrl Is Nothing Then
            With ctrl
                .DataSource = gdtbKIKAK_0
                .DisplayMember = "NM"
            End With
        End If
    End Sub


    Public Sub subMF_Index_Get_KIKAK_NM(ByRef dtb As DataTable, ByVal intBumon As Integer, ByVal intKIKAKCD As Integer, Optional ByRef ctrl As ComboBox = Nothing)
        Dim keys(1 - 1) As DataColumn
        Dim strSQL As String

        ' Built on first use in the caller's variable, as in subMF_Index_Get_その他名, with a String
        ' key like gdtbKIKAK_0.
        If dtb Is Nothing Then
            dtb = New DataTable
            keys(0) = dtb.Columns.Add("CD", GetType(String))
            dtb.PrimaryKey = keys
            dtb.Columns.Add("NM", GetType(String))
        End If

        strSQL = ""
        strSQL = strSQL & " SELECT NVL(KIKAKMEIS, " & "0" & ") AS CD" _
                        & ", NVL(NM, " & "' '" & ") AS NM"
        strSQL = strSQL & " FROM KIKAK"
        strSQL = strSQL & " WHERE KAISYA  = " & gintIni会社.ToString
        strSQL = strSQL & "   AND BUMON   = " & intBumon.ToString
        strSQL = strSQL & "   AND KIKAKCD = " & intKIKAKCD.ToString
        ' Only rows with KIKAKMEIS above 0 are taken, which are the rows subMF_Index_Get_KIKAK_NM0
        ' leaves out, and here KIKAKMEIS itself becomes CD.
        strSQL = strSQL & "   AND KIKAKMEIS > 0"
        strSQL = strSQL & " ORDER BY 1 "

        Call fncGet_DataTable(strSQL, dtb)

        If Not ctrl Is Nothing Then
            With ctrl
                .DataSource = dtb
                .DisplayMember = "NM"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Runs strSQL on gobjCommDB's shared command and connection and loads the result into DBTable.
    ''' It returns True on success and False if any exception is thrown.
    ''' </summary>
    Public Function fncGet_DataTable(ByVal strSQL As String, _
                                        ByRef DBTable As DataTable) As Boolean
        Dim objRd As OracleDataReader = Nothing '--Referenceオブジェクト
        fncGet_DataTable = False

        ' Clearing first means the table afterwards holds only this query's rows, or none if the
        ' query fails. DBTable must not be Nothing, because this call sits outside the Try.
        DBTable.Clear()

        Try
            With gobjCommDB.mcmdMate
                .CommandText = strSQL
                .Connection = gobjCommDB.mcnnMate
            End With
            objRd = gobjCommDB.mcmdMate.ExecuteReader()

            ' With OverwriteChanges, an incoming row replaces both the current and the original
            ' values of any existing row that has the same primary key.
            DBTable.Load(objRd, LoadOption.OverwriteChanges)
            fncGet_DataTable = True

        Catch ex As Exception
            fncGet_DataTable = False

        End Try

        ' The reader is closed here whether the load finished or threw partway, so none is left
        ' open after the call.
        If Not objRd Is Nothing AndAlso objRd.IsClosed = False Then
            objRd.Close()
        End If
    End Function

    ''' <summary>
    ''' Loads the list through gobjLabel like the store loader does, but makes no copy into
    ''' mobjDENP_Get.
    ''' </summary>
    Public Sub subMF_Index_Get_Label(Optional ByRef ctrl As ComboBox = Nothing)
        Dim keys(1 - 1) As DataColumn

        If gdtbLABEL Is Nothing Then
            gdtbLABEL = New DataTable
            keys(0) = gdtbLABEL.Columns.Add("CD", GetType(Int32))
            gdtbLABEL.PrimaryKey = keys
            gdtbLABEL.Columns.Add("NM", GetType(String))
        End If

        With gobjLabel
            .mintKaisya = gintIni会社
            .fncSQL_DataTable_Index_Get(gdtbLABEL)
        End With

        If Not ctrl Is Nothing Then
            With ctrl
                .DataSource = gdtbLABEL
                .DisplayMember = "NM"
            End With
        End If
    End Sub

    Public Sub subMF_Index_Get_事業部(Optional ByRef ctrl As ComboBox = Nothing)
        Dim KEYS(1 - 1) As DataColumn
        Dim strSQL As String

        If gdtb事業部 Is Nothing Then
            gdtb事業部 = New DataTable
            KEYS(0) = gdtb事業部.Columns.Add("CD", GetType(Int32))
            gdtb事業部.PrimaryKey = KEYS
            gdtb事業部.Columns.Add("NM", GetType(String))
        End If

        strSQL = ""
        strSQL = strSQL & " SELECT NVL(CD, " & "0" & ") AS CD" _
                        & ", NVL(NM, " & "' '" & ") AS NM"
        strSQL = strSQL & " FROM TENPO"
        strSQL = strSQL & " WHERE KAISYA = " & gintIni会社.ToString
        ' The division list is read from TENPO, limited to rows whose BUKACD is 1, rather than
        ' from a table of its own.
        strSQL = strSQL & "   AND BUKACD  = 1"
        strSQL = strSQL & " ORDER BY 1 "

        Call fncGet_DataTable(strSQL, gdtb事業部)

        If Not ctrl Is Nothing Then
            With ctrl
                .DataSource = gdtb事業部
                .DisplayMember = "NM"
            End With
        End If
    End Sub

    Public Sub subMF_Index_Get_Maker(Optional ByRef ctrl As ComboBox = Nothing)
        Dim KEYS(1 - 1) As DataColumn
        Dim strSQL As String

        If gdtbMaker Is Nothing Then
            gdtbMaker = New DataTable
            KEYS(0) = gdtbMaker.Columns.Add("CD", GetType(Int32))
            gdtbMaker.PrimaryKey = KEYS
            gdtbMaker.Columns.Add("NM", GetType(String))
        End If

        strSQL = ""
        strSQL = strSQL & " SELECT NVL(CD, " & "0" & ") AS CD" _
                        & ", NVL(NM, " & "' '" & ") AS NM"
        ' Takes every MAKER row for the company, with no other filter.
        strSQL = strSQL & " FROM MAKER"
        strSQL = strSQL & " WHERE KAISYA = " & gintIni会社.ToString
        strSQL = strSQL & " ORDER BY 1 "

        Call fncGet_DataTable(strSQL, gdtbMaker)

        If Not ctrl Is Nothing Then
            With ctrl
                .DataSource = gdtbMaker
                .DisplayMember = "NM"
            End With
        End If
    End Sub

End Module
