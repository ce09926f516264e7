''' <summary>
''' Start-up module for ST0301 that loads the XML initial settings into module-level fields, opens
''' the NNS_MATE connection, and hands that one connection and the common object to every master and
''' search object. Main runs fncStartMain, then fncInitDB, then the lookup loaders, and goes no
''' further if either start-up step fails. It then collects 品番情報 rows into gudtMeisai and writes
''' them to standard output as tab-separated text. Last, it repeats the store selection through
''' fncShowAllTenpo, whose static fields carry the previous selection into the next dialog, and
''' prints glst対象店舗 after each accepted selection.
''' </summary>
Module modST0301

	' 名　称　：ST0301 データベース"NNS_MATE"
	' 機能説明：仕様書・発注書　→ 内部クラスへ
	Public gstrName As String = "NNS_MATE"
	' 名　称　：ST0301 バージョン
	' 機能説明：バージョン情報
	Public gstrVER As String = ""
	' 名　称　：プログラムID
	' 機能説明：プログラムIDを表す
	Public gstrPGMID As String = "ST0301"

	' 名　称　：会社CD初期値
	' 機能説明：便利関数DLL初期値取得用（会社CD）
	Public gintIni会社 As Integer
	' 名　称　：会社CD初期値
	' 機能説明：便利関数DLL初期値取得用（店舗CD）
	Public gintIni店舗 As Integer
	' 名　称　：会社CD初期値
	' 機能説明：便利関数DLL初期値取得用（店名）
	Public gstrIni名称 As String
	' 名　称　：端末CD初期値
	' 機能説明：便利関数DLL初期値取得用（端末CD）
	Public gintIni端末 As Integer
	' 名　称　：端末名称初期値
	' 機能説明：便利関数DLL初期値取得用（端末名称）
	Public gstrIni端末名称 As String
	' 名　称　：担当者CD初期値
	' 機能説明：便利関数DLL初期値取得用（担当者CD）
	Public glngIni担当者 As Long
	' 名　称　：複数起動初期値
	' 機能説明：便利関数DLL初期値取得用（担当者CD）
	Public gintInt複数起動 As Integer
	' 名　称　：オラクル初期値
	' 機能説明：便利関数DLL初期値取得用（オラクル）
	Public gstrIniオラクル As String
	' 名　称　：CSV_READ_PATH初期値
	' 機能説明：便利関数DLL初期値取得用（CSV_READ_PATH）
	Public gstrIniCSV_READ_PATH As String
	''' <summary>
	''' Filled from XmlCSV_READ_PATHLast in fncStartMain, next to the read path itself.
	''' </summary>
	Public gstrIniCSV_READ_PATHLast As String
	' 名　称　：CSV_Readイベント初期値
	' 機能説明：便利関数DLL初期値取得用（CSV_Readイベント）
	Public gintIniCSV_READ_Last As Integer
	' 名　称　：CSV_WRITE_PATH初期値
	' 機能説明：便利関数DLL初期値取得用（CSV_WRITE_PATH）
	Public gstrIniCSV_WRITE_PATH As String
	''' <summary>
	''' Filled from XmlCSV_WRITE_PATHLast in fncStartMain, next to the write path itself.
	''' </summary>
	Public gstrIniCSV_WRITE_PATHLast As String
	' 名　称　：CSV_Writeイベント初期値
	' 機能説明：便利関数DLL初期値取得用（CSV_Writeイベント）
	Public gintIniCSV_WRITE_Last As Integer
	' 名　称　：EXCEL_PATH初期値
	' 機能説明：便利関数DLL初期値取得用（EXCEL_PATH）
	Public gstrIniEXCEL_PATH As String
	' 名　称　：PDF_PATH初期値
	' 機能説明：便利関数DLL初期値取得用（PDF_PATH）
	Public gstrIniPDF_PATH As String
	' 名　称　：LOG_PATH初期値
	' 機能説明：便利関数DLL初期値取得用（LOG_PATH）
	Public gstrIniLOG_PATH As String
	' 名　称　：LOG初期値
	' 機能説明：便利関数DLL初期値取得用（LOG）
	Public gstrIniLOG As String
	' 名　称　：端末Level初期値
	' 機能説明：便利関数DLL初期値取得用（端末Level）
	Public gintIni端末Level As Integer
	' 名　称　：担当者Level初期値
	' 機能説明：便利関数DLL初期値取得用（担当者Level）
	Public gintIni担当Level As Integer
	' 名　称　：メンテModeLevel初期値
	' 機能説明：便利関数DLL初期値取得用（メンテMode）
	Public gintIniメンテMode As Integer
	' 名　称　：実行chk初期値
	' 機能説明：便利関数DLL初期値取得用（実行chk）
	Public gblnIni実行chk As Boolean
	' 名　称　：SuperPassWord初期値
	' 機能説明：便利関数DLL初期値取得用（SuperPassWord）
	Public gintIniSuperPassWord As Integer		'KEYに使用/01 2011/08/22
	' 名　称　：PrintNo初期値
	' 機能説明：便利関数DLL初期値取得用（PrintNo）
	Public gintIniPrintNo As Integer

	' 名　称　：検索初期値
	' 機能説明：便利関数DLL初期値取得用（検索初期値）
	Public gintIni検索 As Integer
	' 名　称　：処理店舗値
	' 機能説明：便利関数DLL初期値取得用（処理店舗）
	Public gintIni処理店舗 As Integer
	' 名　称　：週開始曜日
	' 機能説明：便利関数DLL初期値取得用（週開始曜日）
	Public gintIni週開始曜日 As Integer
	' 名　称　：合計検証
	' 機能説明：便利関数DLL初期値取得用（合計検証）
	Public gintIni合計検証 As Integer
	' 名　称　：複数実行
	' 機能説明：便利関数DLL初期値取得用（複数実行）
	Public gintIni複数実行 As Integer
	' 名　称　：履歴実行
	' 機能説明：便利関数DLL初期値取得用（履歴実行）
	Public gintIni履歴実行 As Integer
	'追加 >>>
	' 名　称　：MATE
	' 機能説明：便利関数DLL初期値取得用(MATE)
	Public gintIniMATE As Integer	'/01 2011/08/22
	' 名　称　：発仕分配
	' 機能説明：便利関数DLL初期値取得用(発仕分配)
	Public gintIni発仕分配 As Integer	'/01 2011/08/22
	' 名　称　：伝票変更Pass
	' 機能説明：便利関数DLL初期値取得用(伝票変更Pass)
	Public gintIni伝票変更Pass As Integer	'/01 2011/08/22
	' 名　称　：伝票削除Pass
	' 機能説明：便利関数DLL初期値取得用(伝票削除Pass)
	Public gintIni伝票削除Pass As Integer	'/01 2011/08/22
	' 名　称　：下代表示
	' 機能説明：便利関数DLL初期値取得用(下代表示)
	Public gintIni下代表示 As Integer	'/02 2011/08/24
	'<<< 追加

	'マスターCLASS宣言
	Public gobjCommDB As clsCommDB.mclsCommDB = Nothing	'共通クラス

	''' <summary>
	''' Set to the executable's startup folder in fncStartMain and passed to gobjCommDB.mstrPATH
	''' before the common start routine runs.
	''' </summary>
	Public gstrAPL_PATH As String	 'APLパス 080613
	''' <summary>
	''' Both start values are copied from gobjCommDB once in fncInitDB, right after pfcGetSysdate,
	''' so they keep the time the program started.
	''' </summary>
	Public gintSTART_Date As Integer
	Public gintSTART_Time As Integer

	Public gobjTanto As New clsTANTO.mclsTANTO()	'店舗クラス
	Public gobjTenpo As New clsTENPO.mclsTENPO()	'店舗クラス
	Public gobjSYOHN As New clsSYOHN.mclsSYOHN()	'商品クラス
	Public gobjSiire As New clsSIIRE.mclsSIIRE()	'仕入先クラス
	Public gobjBumon As New clsBUMON.mclsBUMON()	'部門クラス
	Public gobjTaxmf As New clsTAXMF.mclsTAXMF()	'税率クラス
	Public gobjSystem As New clsSYSTM.mclsSYSTM()	'システムマスタークラス
	Public gobjSName As New clsSNAME.mclsSNAME()	'システムマスター名称クラス
	Public gobjHinban As New clsHINBAN.mclsHINBAN()	'品番クラス
	Public gobjTag As New clsTAGTR.mclsTAGTR()	'タグクラス
	Public gobjSITZ As New clsSITZ.ClsSITZ()	'仕入伝票クラス
	Public gobjHACY As New clsHACY.ClsHACY()	'発注クラス
	Public gobjKIKAK As New clsKIKAK.mclsKIKAK()	'規格クラス
	''' <summary>
	''' Copied from mintSIRLOCK of the system master record in fncInitDB.
	''' </summary>
	Public gintLockDate As Integer	'仕入伝票を入力できる期間
	Public gobjBunpai As New clsBUNPAI.mclsBUNPAI()	'分配クラス

	Public gobjLabel As New clsLBCNT.mclsLBCNT()	'ラベルクラス

	Public gintTAXKUBN As Integer
	Public gintTAXCOMP As Integer
	Public gudtGoukei As clsSITZ.ClsSITZ.Data_T	'仕入伝票合計(仕入金額のみ使用)	'07/12/13
	Public gFrmMs_Get As New frmMASTER_GET.mfrmMASTER_GET()	'企画マスター共通検索
	Public mobjDENP_Get As New frmSK_DENP_GET.mFrmSK_DENP_GET()	'既存伝票検索
	Public gobjPassWord As New cls共通.mFrmPassWord	 'PassWord用オブジェクト

	Public gintReadMax As Integer	'検索時MaxGyou
	Public gstrIniプリンター As String = ""	'1601
	''' <summary>
	''' Copied from mintHASU of the system master record in fncInitDB.
	''' </summary>
	Public gint端数処理 As Integer
	Public glstMrsSub() As List(Of MrsSub)	'追加

	Public gobj共通TAX As New cls共通.mclsTAX	'共通クラス

	'◆◆◆  未使用  ↓
	Public gobj共通JAN As New cls共通.mClsＪＡＮ管理	 'ＪＡＮＣＤ共通クラス '08/02/17
	'◆◆◆  未使用  ↑

	Public gint発注区分 As Integer	'発注区分		//<<<新発注確定
	Public gint発注方法 As Integer	'発注方法			//<<<新発注確定

	Public gintLastMGYO As Integer

	Public gudtMeisai2() As clsHACY.ClsHACY.Data_M
	Public glstMrsSub2() As List(Of MrsSub)

	Public gudtKey2() As clsHACY.ClsHACY.Data_Key
	Public gintMaxMeisai As Integer
	''' <summary>
	''' Set from the name master record with main key 999 and sub key 62 in fncInitDB. It stays 0
	''' when that record can't be read.
	''' </summary>
	Public gintIniHINKUBUN As Integer
	''' <summary>
	''' Set from VALUE2 of the same name master record as gintIniHINKUBUN. It also stays 0 when the
	''' read fails.
	''' </summary>
	Public gintUseMaker As Integer
	Public gblnNewRow As Boolean
	' 名　称　：季節のSNAMEメインキー
	Public Const C_SNAME_季節 As Integer = 10

	'====================================================================================================
	' 機能：プログラム開始
	' 引数：args(0)=部門CD args(1)=品番 args(2)=品番名称
	' 備考：新規行1, 2, 3...の品番情報をキャンセルまで入力し、保存した行を標準出力へ書く。
	'       続けて分配店舗をキャンセルまで選択し、選んだ店舗を書く。
	'====================================================================================================
	Public Sub Main(ByVal args() As String)
		' Holds exactly three arguments, indexes 0 to 2, whatever the command line length.
		Dim strArg(2) As String
		Dim strMSG As String

		' Must be created before fncStartMain, because that function writes mstrPATH and calls
		' pfc共通開始 on this object.
		gobjCommDB = New clsCommDB.mclsCommDB
		' fncStartMain has already shown its own message on failure, so Main only returns here.
		If fncStartMain() = False Then
			Return
		End If
		' fncInitDB signals success with an empty string; any other text is the message to show
		' before quitting.
		strMSG = fncInitDB()
		If strMSG <> "" Then
			MessageBox.Show(strMSG, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
			Return
		End If

		' The loaders run only after both start-up steps succeed, so the connection opened in
		' fncInitDB is in place when they are called.
		subMF_Index_Get_Tenpo()
		subMF_Index_Get_Siire()
		subMF_Index_Get_Tanto()
		subMF_Index_Get_Bumon()
		subMF_Index_Get_Label()
		subMF_Index_Get_事業部()
		subMF_Index_Get_Maker()
		subMF_Index_Get_その他名(gdtb季節, C_SNAME_季節)

		' Copies at most three arguments. With two arguments, strArg(2) stays Nothing; a fourth or
		' later argument is ignored.
		Array.Copy(args, strArg, Math.Min(args.Length, strArg.Length))
		' C_MAX_GYO is 100, so gudtMeisai gets indexes 0 to 100; the loop below uses 1 to 100, and
		' index 0 is never printed here.
		ReDim gudtMeisai(C_MAX_GYO)
		gblnNewRow = True
		' The counter is the module-level gintIndex, so its current row number is visible to any
		' code running while the dialog is open.
		For gintIndex = 1 To C_MAX_GYO
			Using frm As New frm品番情報
				frm.lblITEM.Text = strArg(0)
				frm.lbl品番.Text = strArg(1)
				frm.lbl品番名称.Text = strArg(2)
				' Any result other than Yes, closing the window included, ends input. The
				' unconfirmed row is not printed, and rows printed earlier stay printed.
				If frm.ShowDialog() <> DialogResult.Yes Then
					Exit For
				End If
			End Using
			' Printing happens after the Using block has disposed the form, so the values come
			' from gudtMeisai(gintIndex) and not from form controls.
			With gudtMeisai(gintIndex)
				' Writes 16 tab-separated columns: the row number, then 15 fields of the row. If
				' all 100 rows are confirmed, the loop ends without a cancel.
				Console.WriteLine(String.Join(vbTab, gintIndex, .intMAKER, .intKISETU, .strKISETUNM, .intITAK, _
					.intKIKAKCD1, .intKIKAKCD2, .intKIKAKCD3, .intKIKAKCD4, .intKIKAKCD5, .intKIKAKCD6, _
					.intHINKUBN1, .intHINKUBN2, .strHINKUBNNM, .intLABELNO, .strBumonNm))
			End With
		Next

		' Mode 1 makes each dialog open with the previous accepted selection. The loop stops as
		' soon as a dialog returns mblnOutFlag as False.
		Do While fncShowAllTenpo(1, glst対象店舗)
			Console.WriteLine("分配店舗")
			For Each udtTenpo As DistriTenpo In glst対象店舗
				Console.WriteLine(udtTenpo.strCD & vbTab & udtTenpo.strNM)
			Next
		Loop
	End Sub

	'====================================================================================================
	' 機能：プログラムMainＦｕｎｃ
	' 返値：TrueorＦalse
	' 機能：
	' 備考：
	'====================================================================================================
	Public Function fncStartMain() As Boolean
		' fncStartMain returns False only when pfc共通開始 fails; in that case no setting field is
		' assigned.
		Dim strMSG As String
		Dim blnRtn As Boolean

		'初期設定をXMLより取得
		'会社
		strMSG = ""

		'Add Start 2014/11/12
		gstrAPL_PATH = System.Windows.Forms.Application.StartupPath
		' Set before pfc共通開始 runs, so the common object already holds the application path during
		' that call.
		gobjCommDB.mstrPATH = gstrAPL_PATH
		'Add End   2014/11/12

		'共通開始関数
		blnRtn = gobjCommDB.pfc共通開始(Nothing)
		If blnRtn = False Then
			strMSG = "プログラム開始できませんでした。強制終了いたします。"
			MessageBox.Show(strMSG, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
			Return False	'強制終了
		End If

		' Each CInt, CLng or CBool below raises an exception, instead of returning False, if a
		' setting can't be converted to its type.
		gintIni会社 = CInt(gobjCommDB.Xml初期設定.Xml会社)
		gintIni店舗 = CInt(gobjCommDB.Xml初期設定.Xml店舗)
		gstrIni名称 = gobjCommDB.Xml初期設定.Xml名称
		gintIni端末 = CInt(gobjCommDB.Xml初期設定.Xml端末)
		gstrIni端末名称 = gobjCommDB.Xml初期設定.Xml端末名称
		glngIni担当者 = CLng(gobjCommDB.Xml初期設定.Xml担当者)
		gintInt複数起動 = CInt(gobjCommDB.Xml初期設定.Xml複数起動)

		gstrIniオラクル = gobjCommDB.Xml初期設定.Xmlオラクル
		gstrIniCSV_READ_PATH = gobjCommDB.Xml初期設定.XmlCSV_READ_PATH
		gstrIniCSV_READ_PATHLast = gobjCommDB.Xml初期設定.XmlCSV_READ_PATHLast
		gintIniCSV_READ_Last = CInt(gobjCommDB.Xml初期設定.XmlCSV_READ_Last)
		gstrIniCSV_WRITE_PATH = gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATH
		gstrIniCSV_WRITE_PATHLast = gobjCommDB.Xml初期設定.XmlCSV_WRITE_PATHLast
		gintIniCSV_WRITE_Last = CInt(gobjCommDB.Xml初期設定.XmlCSV_WRITE_Last)
		gstrIniEXCEL_PATH = gobjCommDB.Xml初期設定.XmlEXCEL_PATH
		gstrIniPDF_PATH = gobjCommDB.Xml初期設定.XmlPDF_PATH
		gstrIniLOG_PATH = gobjCommDB.Xml初期設定.XmlLOG_PATH
		gstrIniLOG = gobjCommDB.Xml初期設定.XmlLOG

		gintIni端末Level = CInt(gobjCommDB.Xml初期設定.Xml端末Level)
		gintIni担当Level = CInt(gobjCommDB.Xml初期設定.Xml担当Level)
		gintIniメンテMode = CInt(gobjCommDB.Xml初期設定.XmlメンテMode)
		gblnIni実行chk = CBool(gobjCommDB.Xml初期設定.Xml実行チェック)
		gintIniSuperPassWord = CInt(gobjCommDB.Xml初期設定.XmlSuperPassWord)
		gintIniPrintNo = CInt(gobjCommDB.Xml初期設定.XmlPrintNo)

		gintIni検索 = CInt(gobjCommDB.Xml初期設定.Xml検索)
		gintIni処理店舗 = CInt(gobjCommDB.Xml初期設定.Xml処理店舗)
		gintIni週開始曜日 = CInt(gobjCommDB.Xml初期設定.Xml週開始曜日)
		gstrIniプリンター = gobjCommDB.Xml初期設定.Xmlプリンター

		gintIni合計検証 = CInt(gobjCommDB.Xml初期設定.Xml合計検証)
		gintIni複数実行 = CInt(gobjCommDB.Xml初期設定.Xml複数実行)
		gintIni履歴実行 = CInt(gobjCommDB.Xml初期設定.Xml履歴実行)
		'>>>2011/08/22
		gintIniMATE = CInt(gobjCommDB.Xml初期設定.XmlMATE)
		gintIni発仕分配 = CInt(gobjCommDB.Xml初期設定.Xml発仕分配)
		gintIni伝票変更Pass = CInt(gobjCommDB.Xml初期設定.Xml伝票変更Pass)
		gintIni伝票削除Pass = CInt(gobjCommDB.Xml初期設定.Xml伝票削除Pass)
		'<<<
		gintIni下代表示 = CInt(gobjCommDB.Xml初期設定.Xml下代表示)	'/02 2011/08/24

		Return True
	End Function

	'====================================================================================================
	' 機能：Init DB関数
	' 返値：True or エラーメッセージ
	' 機能：
	' 備考：
	'====================================================================================================
	Public Function fncInitDB() As String
		' Returns an empty string on success, or the message for the first failing step.
		Dim blnRtn As Boolean

		'データベース接続済みチェック
		'データベース接続がCLOSE->データベースOPEN
		If gobjCommDB.mcnnMate.State = ConnectionState.Closed Then	'Connection先:market
			blnRtn = gobjCommDB.pfcDBOpen() '共通関数ラッパー(DB接続)
			If blnRtn = False Then
				Return "データベースに接続できませんでした。強制終了いたします。"
			End If
		End If

		'各マスタークラスNNS_MATE接続
		gobjTanto.mcnnMate = gobjCommDB.mcnnMate
		gobjTenpo.mcnnMate = gobjCommDB.mcnnMate
		gobjSYOHN.mcnnMate = gobjCommDB.mcnnMate
		gobjSiire.mcnnMate = gobjCommDB.mcnnMate
		gobjBumon.mcnnMate = gobjCommDB.mcnnMate
		gobjTaxmf.mcnnMate = gobjCommDB.mcnnMate
		gobjSystem.mcnnMate = gobjCommDB.mcnnMate
		gobjSName.mcnnMate = gobjCommDB.mcnnMate
		gobjHinban.mcnnMate = gobjCommDB.mcnnMate
		gobjTag.mcnnMate = gobjCommDB.mcnnMate
		gobjBunpai.mcnnMate = gobjCommDB.mcnnMate
		gobjLabel.mcnnMate = gobjCommDB.mcnnMate
		gobjKIKAK.mcnnMate = gobjCommDB.mcnnMate
		gobjSITZ.mcnnMate = gobjCommDB.mcnnMate
		gobjHACY.mcnnMate = gobjCommDB.mcnnMate
		gFrmMs_Get.mcnnMate = gobjCommDB.mcnnMate
		mobjDENP_Get.mcnnMate = gobjCommDB.mcnnMate

		'各マスタークラス共通クラスセッティング
		gobjTanto.mobjcommDB = gobjCommDB
		gobjTenpo.mobjcommDB = gobjCommDB
		gobjSYOHN.mobjcommDB = gobjCommDB
		gobjSiire.mobjcommDB = gobjCommDB
		gobjBumon.mobjcommDB = gobjCommDB
		gobjTaxmf.mobjcommDB = gobjCommDB
		gobjSystem.mobjcommDB = gobjCommDB
		gobjSName.mobjcommDB = gobjCommDB
		gobjHinban.mobjcommDB = gobjCommDB
		gobjTag.mobjcommDB = gobjCommDB
		gobjBunpai.mobjcommDB = gobjCommDB
		gobjLabel.mobjcommDB = gobjCommDB
		gobjKIKAK.mobjcommDB = gobjCommDB
		gobjSITZ.mobjcommDB = gobjCommDB
		gobjHACY.mobjcommDB = gobjCommDB
		gFrmMs_Get.mobjCmn = gobjCommDB
		mobjDENP_Get.gobjCommDB = gobjCommDB

		'システム日付セッティング
		gobjCommDB.pfcGetSysdate()
		gintSTART_Date = gobjCommDB.mintSYSDATE
		gintSTART_Time = gobjCommDB.mintSYSDATE_Time

		'システムマスター取得->消費税率を取得	'07/12/06
		With gobjSystem
			' Clears the records before setting the company key in index 0, so only that key is
			' used for the fetch.
			.subシステム_Clear_All()
			.mudtSYSTM(0).mintKAISYA = gintIni会社
			If .fncシステム_get() = False Then
				Return "システムパラメータの取得に失敗しました。強制終了いたします。"
			Else
				gint端数処理 = .mudtSYSTM(0).mintHASU
				gintLockDate = .mudtSYSTM(0).mintSIRLOCK
			End If
		End With

		' The record keyed by company, main 999 and sub 62 is read. Both fields are reset to 0
		' first, so a failed read leaves them at 0.
		With gobjSName
			.mudtSNAME(0).mintKAISYA = gintIni会社
			.mudtSNAME(0).mintMAIN = 999
			.mudtSNAME(0).mlngSUB = 62
			gintIniHINKUBUN = 0
			gintUseMaker = 0
			If .fncその他名_get Then
				' Convert.ToInt32 rounds a Decimal to the nearest even integer: a VALUE1 of 2.5
				' gives 2, and 3.5 gives 4.
				gintIniHINKUBUN = Convert.ToInt32(.mudtSNAME(0).mdecVALUE1)
				gintUseMaker = Convert.ToInt32(.mudtSNAME(0).mdecVALUE2)
			End If
		End With

		Return ""

	End Function

	''' <summary>
	''' 全店舗表示(画面にて 全店ボタンを押下したとき表示)
	''' </summary>
	''' <param name="intMode"></param>
	''' <param name="lst対象店舗"></param>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Function fncShowAllTenpo(ByVal intMode As Integer, ByVal lst対象店舗 As List(Of DistriTenpo)) As Boolean
		'使用したい店舗選択のインスタンス化
		Dim objTenpo As New Frm店舗選択.mFrm店舗選択()
		Dim i As Integer
		Dim strData As DistriTenpo
		'分配店舗選択Instance 	'2009.10  Bug No.09102303
		Static intTenpo_Max As Integer
		Static udtTENPO_SET As Frm店舗選択.mFrm店舗選択.T_Data()
		Static intGroup_Max As Integer
		Static udtGROUP_SET As Frm店舗選択.mFrm店舗選択.G_Data()
		Static mdtblMainAll As DataTable = New DataTable

		With objTenpo
			.mcnnMate = gobjCommDB.mcnnMate
			.gobjcommDB = gobjCommDB
			'初期表示値設定
			.mintTenpo_Max = 0
			.mint店舗選択 = 0
			.mstr名称 = "分配店舗"
			If intMode > 0 Then
				'分配店舗選択Instance 	'2009.10  Bug No.09102303
				.mintTenpo_Max = intTenpo_Max
				.mudtTENPO_SET = udtTENPO_SET
				.mintGroup_Max = intGroup_Max
				.mudtGROUP_SET = udtGROUP_SET
				.mdtbMain = mdtblMainAll
			End If

		End With


		' The dialog's return value is not read; the outcome is taken from mblnOutFlag.
		objTenpo.ShowDialog()

		With objTenpo
			' When mblnOutFlag is False, neither the saved selection nor the caller's list is
			' changed.
			If .mblnOutFlag Then
				If intMode > 0 Then
					'分配店舗選択Instance 	'2009.10  Bug No.09102303
					intTenpo_Max = .mintTenpo_Max                                         '//保存
					udtTENPO_SET = New Frm店舗選択.mFrm店舗選択.T_Data(.mudtTENPO_SET.Length - 1) {}	'//保存
					udtTENPO_SET = .mudtTENPO_SET								                       '//保存
					intGroup_Max = .mintGroup_Max												 	'//保存
					udtGROUP_SET = New Frm店舗選択.mFrm店舗選択.G_Data(.mudtGROUP_SET.Length - 1) {}   '//保存
					udtGROUP_SET = .mudtGROUP_SET
					mdtblMainAll = .mdtbMain
				End If

				'DTL
				lst対象店舗.Clear()
				' Every entry of mudtTENPO_SET is checked, and only those with blnTSEL set are
				' added.
				For i = 0 To .mudtTENPO_SET.Length - 1   '選択された店舗の数だけLOOP  1店舗ならLOOP=1
					With .mudtTENPO_SET(i)
						If .blnTSEL = True Then
							' DistriTenpo is a structure, so each Add stores a copy, and reusing
							' strData across iterations does not change entries already in the
							' list.
							strData.strCD = .intCd.ToString  '//店コード
							strData.strNM = .strTNM.ToString	'店略称
							' Both count fields start as the text "0" for every selected store.
							strData.strKOSU = "0"
							strData.strInSIIRE = "0"
							lst対象店舗.Add(strData)
						End If
					End With
				Next

			End If
		End With

		' True means a selection was accepted and the list refilled; Main's loop keeps asking
		' while this is True.
		Return objTenpo.mblnOutFlag

	End Function

	''' <summary>
	''' 分配の数量をリストから取得するための関門
	''' </summary>
	''' <param name="lstMrsSub"></param>
	''' <param name="dec発注数量"></param>
	''' <param name="dec仕入数量"></param>
	''' <remarks>分配数量は全分配店舗合算したものを返す。</remarks>
	Public Sub subGetKOSU(ByVal lstMrsSub As List(Of MrsSub), ByRef dec発注数量 As Decimal, ByRef dec仕入数量 As Decimal)
		' Both ByRef totals are reset first, so an empty list returns 0 and 0, not the caller's
		' earlier values.
		dec発注数量 = 0
		dec仕入数量 = 0
		Dim [sub] As MrsSub
		' Sums every entry: two entries with decKOSU 3 and 5 give dec発注数量 = 8. A list that is
		' Nothing makes For Each throw NullReferenceException.
		For Each [sub] In lstMrsSub
			dec発注数量 += [sub].decKOSU
			dec仕入数量 += [sub].decInSIIRE
		Next
	End Sub

#Region "構造体"
	''' <summary>
	''' Filled by fncShowAllTenpo with the store code and name, and "0" for both count fields.
	''' </summary>
	Structure DistriTenpo
		Dim strCD As String
		Dim strNM As String
		Dim strKOSU As String
		Dim strInSIIRE As String
	End Structure

	'作成日時 - 2006/14/20 試験作成 69
	'               2006/24/20 フィールド追加 73
	'               2006/31/20 フィールド追加 76  分配店舗
	Public Structure MrsSub
		''' <summary>
		''' subGetKOSU totals decKOSU and decInSIIRE across a list of these records.
		''' </summary>
		Dim lngJAN As Long
		Dim intGYO As Integer
		Dim intSIZENO As Integer
		Dim intCOLONO As Integer
		Dim decKOSU As Decimal
		Dim decInSIIRE As Decimal 'mod 07.04.02 分配店舗_仕入数量は入り数*数量に
		Dim decNowSIIRE As Decimal
		Dim intSIENDDATE As Integer	 '/13 2011.08.30
		Dim decTAG As Decimal
		Dim intTAG_Flag As Integer
		'Add.2007.03.02.tag//////////////////////////////////////////////////////////
		Dim intHDATE As Integer	 'マスターの発売年月日(分配際に表示)
		Dim intchkDelete As Integer	 '削除チェック0=未チェック、1=チェック
		Dim intchkComplete As Integer
		'Add 07.04.17-----------------------------------------------
		Dim strTenpoCD As String
		Dim strTenpoNM As String
		Dim strTenpoKOSU As String
		Dim strTenpoInSIIRE As String
	End Structure

	Enum 処理Mode
		新規 = 0
		変更 = 1
		削除 = 2
	End Enum

	'入力項目クラス
	'○社内システム情報
	'|名称|最小レベル|初期表示|TabIndex|TabStop|初期フォーカス|音声ファイル名|処理メモ1|処理メモ2
	Public Structure 項目
		Dim strName As String	 'ラベル名称
		Dim intLevel As Integer	 '最低設定レベル
		Dim intInit As Integer	 '起動時初期表示　0=ソフト定数	1=変数値	2=DB出力
		Dim intIndex As Integer	 'TabIndex
		Dim intTabStop As Integer	 'false=TabStop不可、1=TabStop可
		Dim intFocus As Integer	 '初期フォーカス位置 true=フォーカス、false=ノーフォーカス
		Dim strNewSet As String	 '初期表示用ソフト定数
		Dim strMemo1 As String	 '処理メモ1
		Dim strMemo2 As String	 '処理メモ2
	End Structure
#End Region

	''' <summary>
	''' C_MAX_項目 is 13, so this array has 14 entries, indexes 0 to 13.
	''' </summary>
	Public gudt項目Data(C_MAX_項目) As 項目

	'画面のMode状態、Ｆキーラベル表示用に使用
	Public genmMode As 処理Mode = 処理Mode.新規

	Public Const C_MAX_項目 = 13	'項目数
	Public Const C_MAX_Fkey = 24	'Ｆキーの数
	''' <summary>
	''' Main uses this both as the upper bound of gudtMeisai and as the last row number it asks for.
	''' </summary>
	Public Const C_MAX_GYO = 100	'行数


	Public Const C_SIZE_INIT = 5	 '初期選択店舗のSIZE数(TOP作成用)
	Public Const C_本部店舗 = 99999	'本部店舗CD

	'ファンクションキー番号
	Public Const F終了 = 1
	Public Const F中止 = 3
	Public Const Fフリー = 5
	Public Const F新規 = 6
	Public Const F変更 = 7
	Public Const F削除 = 8

	Public Const F印刷 = 9
	Public Const F検索 = 11
	Public Const F実行 = 12
	Public Const F担当 = 13

	Public Const F設定 = 17

	''' <summary>
	''' Sized by ReDim in Main to indexes 0 to C_MAX_GYO; it is Nothing until then.
	''' </summary>
	Public gudtMeisai() As clsHACY.ClsHACY.Data_M

	Public gudtKey() As clsHACY.ClsHACY.Data_Key

	''' <summary>
	''' The members start at 2; the values 0 and 1 have no name.
	''' </summary>
	Enum KeyCtrl As Integer
		'2009.07 グリッド化対応
		区分 = 2
		委託仕入 = 3
		伝票印刷 = 4

		店舗 = 5
		仕入先 = 6
		担当者 = 7
		備考 = 8
		処理日付 = 9
		伝票日付 = 10
		伝票番号 = 11

		'19: 発注伝票 + 発注ＩＤ
		発注伝番 = 12
		メーカー = 13
		'非表示部分+DianCTL
	End Enum
	Public Structure MasterInfo
		Public decDKIN As Decimal
		Public decDKINS As Decimal
		Public decDKINN As Decimal
		Public decUKIN As Decimal
		Public decUKINS As Decimal
		Public decUKINN As Decimal
	End Structure
	Public gudtIniValue() As MasterInfo
	'---Dynamic配列領域

	Public gstrフリー処理 As String = ""	 '処理内容
	Public gstr新規処理 As String = "[ 新規処理 ]"	 'gstrフリー処理 vbTab &
	Public gstr変更処理 As String = "[ 変更処理 ]"	 'gstrフリー処理 vbTab &
	Public gstr削除処理 As String = "[ 削除処理 ]"	 'gstrフリー処理
	Public gstr印字処理 As String = "[ 印字処理 ]"	 'gstrフリー処理

	''' <summary>
	''' The gcolF fields are foreground colors, one per mode label; the gcolB fields below are the
	''' matching background colors.
	''' </summary>
	Public gcolFフリー As Color = Color.Black
	Public gcolF新規 As Color = Color.FromArgb(40, 255, 40)
	Public gcolF変更 As Color = Color.FromArgb(255, 130, 0)
	Public gcolF削除 As Color = Color.FromArgb(255, 0, 130)
	Public gcolF印字 As Color = Color.FromArgb(0, 130, 255)

	Public gcolBフリー As Color = Color.FromArgb(235, 235, 235)
	Public gcolB新規 As Color = Color.FromArgb(190, 255, 190)
	Public gcolB変更 As Color = Color.FromArgb(255, 255, 190)
	Public gcolB削除 As Color = Color.FromArgb(255, 190, 255)
	Public gcolB印字 As Color = Color.FromArgb(190, 255, 255)
	Public gcol選択行 As Color = Color.Yellow

	''' <summary>
	''' Seven entries, each equal to its own index, 0 to 6.
	''' </summary>
	Public gintKIKAK_CD() As Integer = {0, 1, 2, 3, 4, 5, 6}

	''' <summary>
	''' Main's row loop uses this as its counter. After the loop it holds the row that was
	''' cancelled, or 101 if all 100 rows were confirmed.
	''' </summary>
	Public gintIndex As Integer = 0	 '処理数を数える

	Public gblnFlgGuidMsg残す As Boolean = False

	'追加 2009.08　発注最適条件検索を別窓で表示
	Public glst対象店舗 As New List(Of DistriTenpo)
End Module
