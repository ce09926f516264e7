Imports System.Data.OracleClient

Namespace frmSK_DENP_GET
    ''' <summary>
    ''' 既存伝票検索。このプログラムは接続と一覧の写しを渡すのみ。
    ''' </summary>
    Public Class mFrmSK_DENP_GET
        Public mcnnMate As OracleConnection
        Public gobjCommDB As clsCommDB.mclsCommDB
        ''' <summary>
        ''' These four tables are whatever the caller assigns. Nothing in this class fills or reads
        ''' them.
        ''' </summary>
        Public gdtbTENPO As DataTable
        Public gdtbSIIRE As DataTable
        Public gdtbTANTO As DataTable
        Public gdtbBUMON As DataTable
    End Class
End Namespace
