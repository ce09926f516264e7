' マスタークラス(NNS_MATE)

Namespace clsSYSTM
    ''' <summary>
    ''' システムマスタークラス
    ''' </summary>
    Public Class mclsSYSTM
        Inherits clsCommDB.mclsMaster

        Public Structure T_SYSTM
            Dim mintKAISYA As Integer
            Dim mintHASU As Integer     '端数処理
            Dim mintSIRLOCK As Integer  '仕入伝票を入力できる期間
        End Structure
        Public mudtSYSTM() As T_SYSTM

        Public Sub subシステム_Clear_All()
            ReDim mudtSYSTM(0)
        End Sub

        ''' <summary>
        ''' Reads the SYSTM row of element 0's company into element 0. False when there is none.
        ''' </summary>
        Public Function fncシステム_get() As Boolean
            With mudtSYSTM(0)
                Dim dtb As DataTable = fncSelect(mcnnMate, New DataTable, "SELECT NVL(HASU, 0) AS HASU, NVL(SIRLOCK, 0) AS SIRLOCK FROM SYSTM WHERE KAISYA = :KAISYA", "KAISYA", .mintKAISYA)
                If dtb.Rows.Count = 0 Then Return False
                .mintHASU = CInt(dtb.Rows(0)("HASU"))
                .mintSIRLOCK = CInt(dtb.Rows(0)("SIRLOCK"))
            End With
            Return True
        End Function
    End Class
End Namespace

Namespace clsSNAME
    ''' <summary>
    ''' システムマスター名称クラス
    ''' </summary>
    Public Class mclsSNAME
        Inherits clsCommDB.mclsMaster

        Public Structure T_SNAME
            Dim mintKAISYA As Integer
            Dim mintMAIN As Integer
            Dim mlngSUB As Long
            Dim mdecVALUE1 As Decimal
            Dim mdecVALUE2 As Decimal
        End Structure
        Public mudtSNAME(0) As T_SNAME
        Public mintKAISYA As Integer

        ''' <summary>
        ''' Reads the SNAME row of element 0's company, main key and sub key into element 0. False
        ''' when there is none.
        ''' </summary>
        Public Function fncその他名_get() As Boolean
            With mudtSNAME(0)
                Dim dtb As DataTable = fncSelect(mcnnMate, New DataTable, "SELECT NVL(VALUE1, 0) AS VALUE1, NVL(VALUE2, 0) AS VALUE2 FROM SNAME WHERE KAISYA = :KAISYA AND MAIN = :MAIN AND SUB = :SUB", "KAISYA", .mintKAISYA, "MAIN", .mintMAIN, "SUB", .mlngSUB)
                If dtb.Rows.Count = 0 Then Return False
                .mdecVALUE1 = CDec(dtb.Rows(0)("VALUE1"))
                .mdecVALUE2 = CDec(dtb.Rows(0)("VALUE2"))
            End With
            Return True
        End Function

        ''' <summary>
        ''' Refills dtb with CD = SUB and NM of company mintKAISYA's rows under intMainKey.
        ''' </summary>
        Public Sub fncMainDBTable(ByVal dtb As DataTable, ByVal intMainKey As Integer, ByVal lngSUB_From As Long, ByVal lngSUB_To As Long)
            ' SUB 0 holds the list's own name, as KIKAKMEIS 0 does in KIKAK, so lngSUB_From 1 reads
            ' the items only; lngSUB_To is the last SUB read, 0 for no upper limit.
            dtb.Clear()
            fncSelect(mcnnMate, dtb, "SELECT SUB AS CD, NM FROM SNAME WHERE KAISYA = :KAISYA AND MAIN = :MAIN AND SUB >= :SUBFROM AND (:SUBTO = 0 OR SUB <= :SUBTO) ORDER BY SUB", "KAISYA", mintKAISYA, "MAIN", intMainKey, "SUBFROM", lngSUB_From, "SUBTO", lngSUB_To)
        End Sub
    End Class
End Namespace

Namespace clsBUMON
    ''' <summary>
    ''' 部門クラス
    ''' </summary>
    Public Class mclsBUMON
        Inherits clsCommDB.mclsIndexMaster

        Public Structure T_BUMON
            Dim mintKAISYA As Integer
            Dim mintCD As Integer
            Dim mintHINKUBN As Integer  '最上位階層の品番区分コード
            Dim mintZONE As Integer
            Dim mstrNM As String
        End Structure
        Public mudtBUMON() As T_BUMON

        ''' <summary>
        ''' Reads the BUMON row of element 0's company and code into element 0. False when there is
        ''' none.
        ''' </summary>
        Public Function fnc部門_get() As Boolean
            With mudtBUMON(0)
                Dim dtb As DataTable = fncSelect(mcnnMate, New DataTable, "SELECT NVL(HINKUBN, 0) AS HINKUBN, NVL(ZONE, 0) AS ZONE, NVL(NM, ' ') AS NM FROM BUMON WHERE KAISYA = :KAISYA AND CD = :CD", "KAISYA", .mintKAISYA, "CD", .mintCD)
                If dtb.Rows.Count = 0 Then Return False
                .mintHINKUBN = CInt(dtb.Rows(0)("HINKUBN"))
                .mintZONE = CInt(dtb.Rows(0)("ZONE"))
                .mstrNM = CStr(dtb.Rows(0)("NM"))
            End With
            Return True
        End Function
    End Class
End Namespace

Namespace clsTENPO
    Public Class mclsTENPO  '店舗クラス
        Inherits clsCommDB.mclsIndexMaster
    End Class
End Namespace

Namespace clsSIIRE
    Public Class mclsSIIRE  '仕入先クラス
        Inherits clsCommDB.mclsIndexMaster
    End Class
End Namespace

Namespace clsTANTO
    Public Class mclsTANTO  '担当者クラス
        Inherits clsCommDB.mclsIndexMaster
    End Class
End Namespace

Namespace clsLBCNT
    Public Class mclsLBCNT  'ラベルクラス
        Inherits clsCommDB.mclsIndexMaster
    End Class
End Namespace

Namespace clsSYOHN
    Public Class mclsSYOHN  '商品クラス
        Inherits clsCommDB.mclsMaster
    End Class
End Namespace

Namespace clsTAXMF
    Public Class mclsTAXMF  '税率クラス
        Inherits clsCommDB.mclsMaster
    End Class
End Namespace

Namespace clsHINBAN
    Public Class mclsHINBAN '品番クラス
        Inherits clsCommDB.mclsMaster
    End Class
End Namespace

Namespace clsTAGTR
    Public Class mclsTAGTR  'タグクラス
        Inherits clsCommDB.mclsMaster
    End Class
End Namespace

Namespace clsKIKAK
    Public Class mclsKIKAK  '規格クラス
        Inherits clsCommDB.mclsMaster
    End Class
End Namespace

Namespace clsBUNPAI
    Public Class mclsBUNPAI '分配クラス
        Inherits clsCommDB.mclsMaster
    End Class
End Namespace

Namespace clsSITZ
    Public Class ClsSITZ    '仕入伝票クラス
        Inherits clsCommDB.mclsMaster

        ''' <summary>
        ''' 仕入伝票合計(仕入金額のみ使用)
        ''' </summary>
        Public Structure Data_T
            Dim dec仕入金額 As Decimal
        End Structure
    End Class
End Namespace

Namespace clsHACY
    Public Class ClsHACY    '発注クラス
        Inherits clsCommDB.mclsMaster

        ''' <summary>
        ''' 発注明細1行の品番情報
        ''' </summary>
        Public Structure Data_M
            Dim intMAKER As Integer         'ブランド
            Dim intKISETU As Integer        '季節
            Dim strKISETUNM As String       '季節名
            Dim intITAK As Integer          '0=買取 1=委託
            Dim intKIKAKCD1 As Integer      '詳細1～6
            Dim intKIKAKCD2 As Integer
            Dim intKIKAKCD3 As Integer
            Dim intKIKAKCD4 As Integer
            Dim intKIKAKCD5 As Integer
            Dim intKIKAKCD6 As Integer
            Dim intHINKUBN1 As Integer      '最上位階層の品番区分
            Dim intHINKUBN2 As Integer      '品番区分
            Dim strHINKUBNNM As String      '品番区分名
            Dim intLABELNO As Integer       'タグ種別
            Dim strBumonNm As String        '部門名
        End Structure

        ''' <summary>
        ''' 発注伝票のキー
        ''' </summary>
        Public Structure Data_Key
            Dim lngDENNO As Long            '伝票番号
        End Structure
    End Class
End Namespace
