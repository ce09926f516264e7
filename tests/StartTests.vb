Imports System.IO

''' <summary>
''' Start-up: the settings file, the database, SYSTM and SNAME 999/62, and Sub Main as a whole.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartReadsSettingsAndSystemMaster()
        ' Every value below comes from the settings file beside the tests and from the system
        ' master of company 1.
        subStart()
        Assert.Equal(1, gintIni会社)
        Assert.Equal("本部", gstrIni名称)
        Assert.False(gblnIni実行chk)
        Assert.Equal(1, gint端数処理)
        Assert.Equal(20260101, gintLockDate)
        Assert.Equal(2, gintIniHINKUBUN)
        Assert.Equal(1, gintUseMaker)
        ' The start date is today written as an eight-digit yyyyMMdd number.
        Assert.Equal(CInt(Date.Now.ToString("yyyyMMdd")), gintSTART_Date)
    End Sub

    <Fact>
    Public Sub MissingSettingsFileStopsWithMessage()
        Dim strFile As String = Path.Combine(Application.StartupPath, clsCommDB.mclsCommDB.C_初期設定)
        Dim strMSG As String = ""
        Dim blnRtn As Boolean = True
        ' The rename hides the settings file, and the Finally moves it back even when the start
        ' throws, so later tests still find it.
        File.Move(strFile, strFile & ".bak")
        Try
            ' A fresh object is needed so that no settings read by an earlier test are reused.
            gobjCommDB = New clsCommDB.mclsCommDB
            ' fncStartMain returns False and shows a message box, which the answer reads and
            ' closes.
            subAnswer(Sub() blnRtn = fncStartMain(),
                      Sub(frm)
                          strMSG = fncMessage(frm)
                          frm.Close()
                      End Sub)
        Finally
            File.Move(strFile & ".bak", strFile)
        End Try
        Assert.False(blnRtn)
        Assert.Equal("プログラム開始できませんでした。強制終了いたします。", strMSG)
    End Sub

    <Fact>
    Public Sub UnreachableDatabaseAndMissingCompanyGiveInitMessages()
        gobjCommDB = New clsCommDB.mclsCommDB
        ' With the settings intact, the start succeeds before the connection string is changed.
        Assert.True(fncStartMain())
        ' A wrong password in the connection string makes fncInitDB return the connection message
        ' instead of an empty string.
        gobjCommDB.Xml初期設定.Xmlオラクル = gobjCommDB.Xml初期設定.Xmlオラクル.Replace("Password=MATE", "Password=WRONG")
        Assert.Equal("データベースに接続できませんでした。強制終了いたします。", fncInitDB())

        ' subStart builds a working connection again before the company is changed.
        subStart()
        ' With company 2 the connection works, but fncInitDB returns the system-parameter message.
        gintIni会社 = 2
        Try
            Assert.Equal("システムパラメータの取得に失敗しました。強制終了いたします。", fncInitDB())
        Finally
            ' The Finally brings back company 1 and a good connection for the tests that follow.
            subStart()
        End Try
    End Sub

    <Fact>
    Public Sub MainSavesRowsUntilCancelThenHandsBackStores()
        Dim output As New StringWriter
        Dim stdout As TextWriter = Console.Out
        ' Main prints its result to the console, so the output is captured here and the old writer
        ' is put back in the Finally.
        Console.SetOut(output)
        Try
            ' The answers run in this order: the first row is filled and saved, the second is
            ' saved as shown, the third is closed, odd store codes are ticked and confirmed, and a
            ' second store dialog is cancelled.
            subAnswer(Sub() Main({"10", "A-001", "ブラウス"}),
                      Sub(frm)
                          subFill(DirectCast(frm, frm品番情報))
                          DirectCast(frm, frm品番情報).btn設定.PerformClick()
                      End Sub,
                      Sub(frm) DirectCast(frm, frm品番情報).btn設定.PerformClick(),
                      Sub(frm) DirectCast(frm, frm品番情報).btnClose.PerformClick(),
                      Sub(frm)
                          Dim f As Frm店舗選択.mFrm店舗選択 = DirectCast(frm, Frm店舗選択.mFrm店舗選択)
                          For Each row As DataGridViewRow In f.dgvTenpo.Rows
                              row.Cells("TSEL").Value = (CInt(row.Cells("CD").Value) Mod 2 = 1)
                          Next
                          f.btnOK.PerformClick()
                      End Sub,
                      Sub(frm) DirectCast(frm, Frm店舗選択.mFrm店舗選択).btnCancel.PerformClick())
        Finally
            Console.SetOut(stdout)
        End Try
        ' Each saved row prints as one tab-separated line that starts with its row number, and its
        ' fifth field is buy/consign, which row 2 does not take from row 1. The stores header and
        ' the ticked stores follow.
        Assert.Equal({"1	2	1	春	1	1	2	0	0	0	0	20	3	セール	2	レディース",
                      "2	2	1	春	0	1	2	0	0	0	0	20	3	セール	2	レディース",
                      "分配店舗", "1	本店", "3	郊外店"},
                     output.ToString().Split({Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries))
    End Sub
End Class
