''' <summary>
''' Edits one detail row of the shared gudtMeisai array, the slot chosen by gintIndex: brand,
''' season, buy/consign flag, six general management items, product category and tag type. The
''' constructor and Load bind the combos, tag the six detail controls with 1-6 and look up the
''' department whose code is read from lblITEM. Shown then copies the row into the text boxes and
''' name labels, taking the previous row's values for a new row. Each field is a code text box whose
''' name label is refreshed on Validated, plus a combo that widens while open and writes the picked
''' CD and NM back. F12 or 設定 runs fnc実行, which validates through fncCheck_txtValue and, on success,
''' writes the row and closes with DialogResult.Yes; F1 or the cancel button closes with Cancel and
''' writes nothing.
''' </summary>
Public Class frm品番情報
    '*******************************************************************************
    '* MODULE      : frm品番情報
    '*  備考         : ST0301のMDI呼出フォームから呼出し実行
    '*******************************************************************************
    '--- 汎用管理項目設定
    Private mlbl詳細_NM(6) As Label
    ''' <summary>
    ''' Both arrays have seven slots, 0 to 6, and slot 0 is never filled. Slots 1-6 match the Tag
    ''' values given to the detail text boxes and combos, so the shared handlers can index them
    ''' directly with CInt(Tag).
    ''' </summary>
    Private mcbo詳細(6) As ComboBox

    ''' <summary>
    ''' Set True only around the backward focus move made by the Up key, and reset right after it.
    ''' </summary>
    Private mblnFlgUpKey As Boolean
    ''' <summary>
    ''' Top-level category code of the department, taken from the department lookup in Load. It
    ''' stays 0 when the department is not found, and fnc実行 stores it unchanged as intHINKUBN1
    ''' because the user cannot edit it.
    ''' </summary>
    Private mintHINKUBN1 As Integer

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

        With Me
            ' With no title-bar buttons and a fixed tool-window border, the dialog is closed
            ' through the key and button handlers below, each of which sets DialogResult first.
            .MaximizeBox = False
            .MinimizeBox = False
            .ControlBox = False                         ' コントロールボックス
            .StartPosition = FormStartPosition.CenterScreen
            ' KeyPreview lets the form's KeyDown see F1, F12 and the arrow keys before the focused
            ' text box or combo handles them.
            .KeyPreview = True
            .FormBorderStyle = FormBorderStyle.FixedToolWindow
            .Text = "品番情報"
        End With
        '-------------------------
        '---品番情報 初期設定----
        '-------------------------
        With Me
            '汎用管理項目（付帯情報）
            txt詳細1.Tag = 1
            ' The shared Validated, DropDown, DropDownClosed and SelectionChangeCommitted handlers
            ' read these Tags to pick the matching array slot and gdtbKIKAK table. Tag n must
            ' therefore agree with slot n, or one field's lookup lands on another field's label.
            txt詳細2.Tag = 2
            txt詳細3.Tag = 3
            txt詳細4.Tag = 4
            txt詳細5.Tag = 5
            txt詳細6.Tag = 6

            cbo詳細1.Tag = 1
            cbo詳細2.Tag = 2
            cbo詳細3.Tag = 3
            cbo詳細4.Tag = 4
            cbo詳細5.Tag = 5
            cbo詳細6.Tag = 6

            '---汎用管理項目設定---
            mcbo詳細(1) = .cbo詳細1
            mcbo詳細(2) = .cbo詳細2
            mcbo詳細(3) = .cbo詳細3
            mcbo詳細(4) = .cbo詳細4
            mcbo詳細(5) = .cbo詳細5
            mcbo詳細(6) = .cbo詳細6

            mlbl詳細_NM(1) = .lbl詳細1_NM
            mlbl詳細_NM(2) = .lbl詳細2_NM
            mlbl詳細_NM(3) = .lbl詳細3_NM
            mlbl詳細_NM(4) = .lbl詳細4_NM
            mlbl詳細_NM(5) = .lbl詳細5_NM
            mlbl詳細_NM(6) = .lbl詳細6_NM
            '---------------------
        End With

        ' Bound here with DisplayMember NM, so the list order is the table's row order. The
        ' selection handlers rely on this when they read gdtb季節 and gdtbLABEL rows by
        ' SelectedIndex.
        With cbo季節
            .DataSource = gdtb季節
            .DisplayMember = "NM"
        End With

        With cboタグ種別
            .DataSource = gdtbLABEL
            .DisplayMember = "NM"
        End With
    End Sub

    Private Sub frm品番情報_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '-------------------------
        '※　frmは表示していない
        '-------------------------
        Dim intBUMON As Integer = CInt(Val(Me.lblITEM.Text))
        Dim blnSub As Boolean
        Dim intHINKUBN1 As Integer '最上位階層の品番区分コード

        ' Starts at 0 so the sample text from the designer is never shown nor saved; subInitValue
        ' then loads the row's value where the brand is shown.
        txtMaker.Text = "0"

        ' The brand controls become visible only when gintUseMaker is 1. Shown, KeyDown and
        ' fncCheck_txtValue all test txtMaker.Visible to decide whether the brand field takes
        ' part.
        If gintUseMaker = 1 Then
            With cboMaker
                'Makerコンボボックスにデータセット
                .DataSource = gdtbMaker
                .DisplayMember = "NM"
                .Visible = True
            End With

            lblMakerNM.Text = ""
            lblMakerCD.Visible = True
            txtMaker.Visible = True
            lblMakerNM.Visible = True
        End If

        With gobjBumon
            ' A single-element request is filled with company and department code before fnc部門_get
            ' runs. Element 0 is read again later: fncCheck_txtValue uses its mintZONE, and fnc実行
            ' uses both mintZONE and mstrNM.
            ReDim .mudtBUMON(0)
            .mudtBUMON(0).mintKAISYA = gintIni会社
            .mudtBUMON(0).mintCD = intBUMON
            blnSub = gobjBumon.fnc部門_get()
            ' When no department is found, nothing is copied, so the category combo below is
            ' filled with code 0 and mintHINKUBN1 stays 0.
            If blnSub = False Then
                'データなし
            Else
                intHINKUBN1 = .mudtBUMON(0).mintHINKUBN
                mintHINKUBN1 = intHINKUBN1
            End If
        End With
        subMF_Index_Get_その他名(gdtb品番区分名, intHINKUBN1, cbo品番区分)
        ' One call per detail combo, pairing gdtbKIKAK(n) and gintKIKAK_CD(n) with cbo詳細n, the
        ' same n as that combo's Tag.
        subMF_Index_Get_KIKAK_NM(gdtbKIKAK(1), intBUMON, gintKIKAK_CD(1), cbo詳細1)
        subMF_Index_Get_KIKAK_NM(gdtbKIKAK(2), intBUMON, gintKIKAK_CD(2), cbo詳細2)
        subMF_Index_Get_KIKAK_NM(gdtbKIKAK(3), intBUMON, gintKIKAK_CD(3), cbo詳細3)
        subMF_Index_Get_KIKAK_NM(gdtbKIKAK(4), intBUMON, gintKIKAK_CD(4), cbo詳細4)
        subMF_Index_Get_KIKAK_NM(gdtbKIKAK(5), intBUMON, gintKIKAK_CD(5), cbo詳細5)
        subMF_Index_Get_KIKAK_NM(gdtbKIKAK(6), intBUMON, gintKIKAK_CD(6), cbo詳細6)
        subMF_Index_Get_KIKAK_NM0(intBUMON, Nothing)

    End Sub

    '*******************************************************************************
    '* PROCEDURE   : frm品番情報_Shown()
    '* 機能        : 表示終了時に発生する
    '* 備考        :
    '*******************************************************************************
    Private Sub frm品番情報_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown

        ' Runs after the form is displayed, so the row values loaded here replace the "0" that
        ' Load put into txtMaker. DoEvents lets pending paint messages finish before focus is set
        ' on the first visible input.
        subInitValue()

        System.Windows.Forms.Application.DoEvents()

        If txtMaker.Visible = True Then
            txtMaker.Focus()
        Else
            txt季節.Focus()
        End If

    End Sub

    'ｷｬﾝｾﾙボタン
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click

        ' Only fnc実行 writes to gudtMeisai, so cancelling leaves the row exactly as it was.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub frm品番情報_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown

        ' F1 behaves like the cancel button and F12 like 設定. Up moves backward with wrap enabled,
        ' so the first-field check (txtMaker when shown, otherwise txt季節) keeps Up from jumping
        ' from the first field to the last. Down moves forward and wraps.
        Select Case e.KeyCode
            Case Keys.F1
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Me.Close()
            Case Keys.F12
                If fnc実行() = True Then
                    Me.DialogResult = Windows.Forms.DialogResult.Yes
                    Me.Close()                          '閉じる
                End If
            Case Keys.Up
                If txtMaker.Visible = True Then
                    If Me.ActiveControl IsNot txtMaker Then
                        mblnFlgUpKey = True
                        Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
                    End If
                Else
                    If Me.ActiveControl IsNot txt季節 Then
                        mblnFlgUpKey = True
                        Me.SelectNextControl(Me.ActiveControl, False, True, True, True)
                    End If
                End If
                mblnFlgUpKey = False
            Case Keys.Down
                Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
        End Select

    End Sub

    Private Sub txtMaker_KeyDown(sender As Object, e As KeyEventArgs) Handles txtMaker.KeyDown

        Dim lngsub As Long
        Dim intMasterNo As Integer = 9

        ' Home opens master search 9. A result of 0 or more is the picked code. A result of -1
        ' means the search was closed without a pick, and the label is rebuilt from whatever code
        ' is already typed.
        If e.KeyCode = Keys.Home Then

            lngsub = fnc検索ByMasterGet(intMasterNo, Me.lblMakerNM)

            If 0 <= lngsub Then
                txtMaker.Text = lngsub.ToString
            Else
                lblMakerNM.Text = fncGetNM_MyTable(gdtbMaker, fncCheck_CInt(txtMaker.Text))
            End If
            lblMakerNM.Refresh()
        End If
    End Sub

    '*******************************************************************************
    '* Sub                  : txtMaker_DoubleClick
    '* 機能                 : 選択されたテキストボックスのマスターを表示します
    '*******************************************************************************
    Private Sub txtMaker_DoubleClick(sender As Object, e As EventArgs) Handles txtMaker.DoubleClick, lblMakerCD.Click

        Dim intMasterNo As Integer = 9

        If txtMaker.Enabled = True Then
            Dim lngSub As Long
            lngSub = fnc検索ByMasterGet(intMasterNo, Me.lblMakerNM)

            If lngSub >= 0 Then
                txtMaker.Text = lngSub.ToString
                txt季節.Focus()
            Else
                lblMakerNM.Text = fncGetNM_MyTable(gdtbMaker, fncCheck_CInt(txtMaker.Text))
                txtMaker.Focus()
            End If
            lblMakerNM.Refresh()
        End If
    End Sub


    ' 会社・ブランドのバリデート処理
    Private Sub txtMaker_Validated(sender As Object, e As System.EventArgs) Handles txtMaker.Validated
        ' Shows whatever fncGetNM_MyTable returns for the code, including the C_NM_NG value that
        ' fncCheck_txtValue treats as an invalid code.
        lblMakerNM.Text = fncGetNM_MyTable(gdtbMaker, fncCheck_CInt(txtMaker.Text))
        lblMakerNM.Refresh()
    End Sub

    '-----------------------------
    '---品番情報 >> バリデートイベント     Start
    '-----------------------------
    ' 季節のバリデート処理
    Private Sub txt季節_Validated(sender As Object, e As System.EventArgs) Handles txt季節.Validated
        lbl季節_NM.Text = fncGetNM_MyTable(gdtb季節, fncCheck_CInt(txt季節.Text))
    End Sub

    ' 買取委託のバリデート処理
    Private Sub txt買取委託_Validated(sender As Object, e As System.EventArgs) Handles txt買取委託.Validated
        ' Only the exact texts "0" and "1" have names, and they are taken from the first two items
        ' of cbo買取委託, so that combo must list them in that order. Any other text, such as "01" or
        ' "2", shows 未 登 録 and is later rejected by fncCheck_txtValue with code 2.
        If txt買取委託.Text = "0" Then
            lbl買取委託_NM.Text = cbo買取委託.Items(0).ToString.Trim
        ElseIf txt買取委託.Text = "1" Then
            lbl買取委託_NM.Text = cbo買取委託.Items(1).ToString.Trim
        Else
            lbl買取委託_NM.Text = "未 登 録"
        End If
    End Sub


    '--- 汎用管理項目バリデート：Start
    Private Sub txt詳細_Validated(sender As Object, e As System.EventArgs) Handles txt詳細1.Validated, txt詳細2.Validated, txt詳細3.Validated, txt詳細4.Validated, txt詳細5.Validated, txt詳細6.Validated
        Dim intsub As Integer

        ' The sender's Tag selects the slot. For example, txt詳細3 has Tag 3, so its code is looked
        ' up in gdtbKIKAK(3) and the name goes to lbl詳細3_NM.
        intsub = CInt(DirectCast(sender, Control).Tag)
        Dim txt As Control = DirectCast(sender, Control)
        mlbl詳細_NM(intsub).Text = fncGetNM_MyTable(gdtbKIKAK(intsub), fncCheck_CInt(txt.Text))
    End Sub

    ' 品番区分のバリデート処理
    Private Sub txt品番区分_Validated(sender As Object, e As System.EventArgs) Handles txt品番区分.Validated
        ' Same name lookup as the other fields. A code of 0 is looked up like any other code,
        ' matching fncCheck_txtValue, which also requires the category code to be found.
        lbl品番区分_NM.Text = fncGetNM_MyTable(gdtb品番区分名, fncCheck_CInt(txt品番区分.Text))
    End Sub

    ' タグ種別のバリデート処理
    Private Sub txtタグ種別_Validated(sender As Object, e As System.EventArgs) Handles txtタグ種別.Validated
        lblタグ種別_NM.Text = fncGetNM_MyTable(gdtbLABEL, fncCheck_CInt(txtタグ種別.Text))
    End Sub

    ' ブランドのドロップダウン処理
    Private Sub cboMaker_DropDown(sender As Object, e As EventArgs) Handles cboMaker.DropDown
        With cboMaker
            ' The closed combo is 20 wide, showing only the arrow. The name label's width is added
            ' while the list is open so the names can be read, and the other handlers set it back
            ' to the gap before the label, so a pick or a close that comes twice keeps that width.
            .Width += lblMakerNM.Width
        End With

    End Sub

    ' ブランドドロップダウン後処理
    Private Sub cboMaker_DropDownClosed(sender As Object, e As EventArgs) Handles cboMaker.DropDownClosed
        With cboMaker
            ' Sets the width back to the gap between the combo's left edge and the name label.
            ' Focus then moves to the season field even when the list closed without a pick.
            .Width = lblMakerNM.Left - .Left
        End With
        txt季節.Focus()
    End Sub

    ' ブランドチェンジイベント処理
    Private Sub cboMaker_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cboMaker.SelectionChangeCommitted

        ' SelectedIndex is used as a row number in gdtbMaker, which holds only while the combo
        ' stays bound to that table as set in Load. Both the code and the name are written, so the
        ' text box and the label stay in step without waiting for Validated.
        txtMaker.Text = gdtbMaker.Rows(cboMaker.SelectedIndex).Item("CD").ToString
        lblMakerNM.Text = gdtbMaker.Rows(cboMaker.SelectedIndex).Item("NM").ToString

        With cboMaker
            .Width = lblMakerNM.Left - .Left
        End With

        txt季節.Focus()
    End Sub


    ' 季節のドロップダウン処理
    Private Sub cbo季節_DropDown(sender As Object, e As EventArgs) Handles cbo季節.DropDown
        With cbo季節
            ' For example, a closed width of 20 and a label width of 150 give 170 while the list
            ' is open. DropDownClosed and SelectionChangeCommitted then set the width back from
            ' the label's position rather than subtracting, so repeated events cannot make it keep
            ' growing.
            .Width += lbl季節_NM.Width
        End With

    End Sub

    ' 季節ドロップダウン後処理
    Private Sub cbo季節_DropDownClosed(sender As Object, e As EventArgs) Handles cbo季節.DropDownClosed
        With cbo季節
            .Width = lbl季節_NM.Left - .Left
        End With
    End Sub

    ' 季節チェンジイベント処理
    Private Sub cbo季節_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cbo季節.SelectionChangeCommitted

        ' The pick writes the CD and NM of the same table row, then moves focus to 買取委託, the next
        ' field in screen order.
        txt季節.Text = gdtb季節.Rows(cbo季節.SelectedIndex).Item("CD").ToString
        lbl季節_NM.Text = gdtb季節.Rows(cbo季節.SelectedIndex).Item("NM").ToString

        With cbo季節
            .Width = lbl季節_NM.Left - .Left
        End With

        txt買取委託.Focus()
    End Sub

    ' 買取委託のドロップダウン処理
    Private Sub cbo買取委託_DropDown(sender As Object, e As EventArgs) Handles cbo買取委託.DropDown
        With cbo買取委託
            .Width += lbl買取委託_NM.Width
        End With
    End Sub

    ' 買取委託ドロップダウン後処理
    Private Sub cbo買取委託_DropDownClosed(sender As Object, e As EventArgs) Handles cbo買取委託.DropDownClosed
        With cbo買取委託
            .Width = lbl買取委託_NM.Left - .Left
        End With
    End Sub

    ' 買取委託チェンジイベント処理
    Private Sub cbo買取委託_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cbo買取委託.SelectionChangeCommitted

        ' The code is the position of the picked item: the first item gives 0 and the second gives
        ' 1, the two values that fncCheck_txtValue accepts.
        txt買取委託.Text = CStr(cbo買取委託.SelectedIndex)
        lbl買取委託_NM.Text = cbo買取委託.Text.Trim

        With cbo買取委託
            .Width = lbl買取委託_NM.Left - .Left
        End With

        txt詳細1.Focus()
    End Sub

    ' 汎用管理項目のドロップダウン処理
    Private Sub cbo詳細_DropDown(sender As Object, e As EventArgs) Handles cbo詳細1.DropDown, cbo詳細2.DropDown, cbo詳細3.DropDown, cbo詳細4.DropDown, cbo詳細5.DropDown, cbo詳細6.DropDown
        Dim intIndex As Integer
        ' The sender's Tag picks which of the six combos to widen, together with its name label.
        intIndex = CInt(DirectCast(sender, Control).Tag)
        With mcbo詳細(intIndex)
            .Width += mlbl詳細_NM(intIndex).Width
        End With

    End Sub

    ' 汎用管理項目ドロップダウン後処理
    Private Sub cbo詳細_DropDownClosed(sender As Object, e As EventArgs) Handles cbo詳細1.DropDownClosed, cbo詳細2.DropDownClosed, cbo詳細3.DropDownClosed, cbo詳細4.DropDownClosed, cbo詳細5.DropDownClosed, cbo詳細6.DropDownClosed
        Dim intIndex As Integer
        intIndex = CInt(DirectCast(sender, Control).Tag)
        With mcbo詳細(intIndex)
            .Width = mlbl詳細_NM(intIndex).Left - .Left
        End With
    End Sub

    ' 汎用管理項目チェンジイベント処理
    Private Sub cbo詳細_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cbo詳細1.SelectionChangeCommitted, cbo詳細2.SelectionChangeCommitted, cbo詳細3.SelectionChangeCommitted, cbo詳細4.SelectionChangeCommitted, cbo詳細5.SelectionChangeCommitted, cbo詳細6.SelectionChangeCommitted
        Dim intIndex As Integer
        intIndex = CInt(DirectCast(sender, Control).Tag)
        With mcbo詳細(intIndex)
            .Width = mlbl詳細_NM(intIndex).Left - .Left
        End With
        ' The name comes from gdtbKIKAK(n) using the combo's SelectedIndex, so each detail combo's
        ' list order must match its table's rows.
        mlbl詳細_NM(intIndex).Text = gdtbKIKAK(intIndex).Rows(mcbo詳細(intIndex).SelectedIndex).Item("NM").ToString
        '汎用管理項目コードセット
        Select Case intIndex
            Case 1
                txt詳細1.Text = gdtbKIKAK(intIndex).Rows(mcbo詳細(intIndex).SelectedIndex).Item("CD").ToString
                txt詳細2.Focus()
            Case 2
                txt詳細2.Text = gdtbKIKAK(intIndex).Rows(mcbo詳細(intIndex).SelectedIndex).Item("CD").ToString
                txt詳細3.Focus()
            Case 3
                txt詳細3.Text = gdtbKIKAK(intIndex).Rows(mcbo詳細(intIndex).SelectedIndex).Item("CD").ToString
                txt詳細4.Focus()
            Case 4
                txt詳細4.Text = gdtbKIKAK(intIndex).Rows(mcbo詳細(intIndex).SelectedIndex).Item("CD").ToString
                txt詳細5.Focus()
            Case 5
                txt詳細5.Text = gdtbKIKAK(intIndex).Rows(mcbo詳細(intIndex).SelectedIndex).Item("CD").ToString
                txt詳細6.Focus()
            Case 6
                txt詳細6.Text = gdtbKIKAK(intIndex).Rows(mcbo詳細(intIndex).SelectedIndex).Item("CD").ToString
                txt品番区分.Focus()
        End Select
    End Sub


    ' 品番区分のドロップダウン処理
    Private Sub cbo品番区分_DropDown(sender As Object, e As EventArgs) Handles cbo品番区分.DropDown
        With cbo品番区分
            .Width += lbl品番区分_NM.Width
        End With

    End Sub

    ' 品番区分ドロップダウン後処理
    Private Sub cbo品番区分_DropDownClosed(sender As Object, e As EventArgs) Handles cbo品番区分.DropDownClosed
        With cbo品番区分
            .Width = lbl品番区分_NM.Left - .Left
        End With
    End Sub

    ' 品番区分チェンジイベント処理
    Private Sub cbo品番区分_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cbo品番区分.SelectionChangeCommitted

        ' The category pick writes the code and name from gdtb品番区分名, then moves focus to タグ種別.
        txt品番区分.Text = gdtb品番区分名.Rows(cbo品番区分.SelectedIndex).Item("CD").ToString
        lbl品番区分_NM.Text = gdtb品番区分名.Rows(cbo品番区分.SelectedIndex).Item("NM").ToString

        With cbo品番区分
            .Width = lbl品番区分_NM.Left - .Left
        End With

        txtタグ種別.Focus()
    End Sub

    ' タグ種別のドロップダウン処理
    Private Sub cboタグ種別_DropDown(sender As Object, e As EventArgs) Handles cboタグ種別.DropDown
        With cboタグ種別
            .Width += lblタグ種別_NM.Width
        End With

    End Sub

    ' タグ種別ドロップダウン後処理
    Private Sub cboタグ種別_DropDownClosed(sender As Object, e As EventArgs) Handles cboタグ種別.DropDownClosed
        With cboタグ種別
            .Width = lblタグ種別_NM.Left - .Left
        End With
    End Sub

    ' タグ種別チェンジイベント処理
    Private Sub cboタグ種別_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cboタグ種別.SelectionChangeCommitted

        ' Tag type is the last field, so a pick moves focus to the 設定 button.
        txtタグ種別.Text = gdtbLABEL.Rows(cboタグ種別.SelectedIndex).Item("CD").ToString
        lblタグ種別_NM.Text = gdtbLABEL.Rows(cboタグ種別.SelectedIndex).Item("NM").ToString

        With cboタグ種別
            .Width = lblタグ種別_NM.Left - .Left
        End With
        btn設定.Focus()
    End Sub
    '-----------------------------
    '---品番情報 >> バリデートイベント     End
    '-----------------------------

    Private Function fnc実行() As Boolean

        Dim intIndex As Integer
        Dim intChk As Integer
        Dim strItem As String

        ' fncCheck_txtValue returns 0 when every field passes, otherwise the code of the first
        ' field that fails: 30 brand, 1 season, 2 buy/consign, 11-16 detail 1-6, 20 category, 21
        ' tag type. The same code decides where focus goes below, and nothing is written to the
        ' row.
        intChk = fncCheck_txtValue()
        If 0 < intChk Then
            strItem = "正しくない設定値の項目があります"
            MessageBox.Show(strItem, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            Select Case intChk
                Case 30
                    txtMaker.Focus()
                Case 1
                    txt季節.Focus()
                Case 2
                    txt買取委託.Focus()
                Case 11
                    txt詳細1.Focus()
                Case 12
                    txt詳細2.Focus()
                Case 13
                    txt詳細3.Focus()
                Case 14
                    txt詳細4.Focus()
                Case 15
                    txt詳細5.Focus()
                Case 16
                    txt詳細6.Focus()
                Case 20
                    txt品番区分.Focus()
                Case 21
                    txtタグ種別.Focus()
            End Select

            fnc実行 = False
            Exit Function
        End If

        ' All values go into the slot gintIndex selects. Codes are converted from the text boxes,
        ' while the category and season names are copied from their labels as they stand now.
        intIndex = gintIndex

        gudtMeisai(intIndex).intMAKER = fncCheck_CInt(txtMaker.Text)
        gudtMeisai(intIndex).intKISETU = fncCheck_CInt(txt季節.Text)
        gudtMeisai(intIndex).intITAK = fncCheck_CInt(txt買取委託.Text)

        gudtMeisai(intIndex).intKIKAKCD1 = fncCheck_CInt(txt詳細1.Text)
        gudtMeisai(intIndex).intKIKAKCD2 = fncCheck_CInt(txt詳細2.Text)
        gudtMeisai(intIndex).intKIKAKCD3 = fncCheck_CInt(txt詳細3.Text)
        gudtMeisai(intIndex).intKIKAKCD4 = fncCheck_CInt(txt詳細4.Text)
        gudtMeisai(intIndex).intKIKAKCD5 = fncCheck_CInt(txt詳細5.Text)
        gudtMeisai(intIndex).intKIKAKCD6 = fncCheck_CInt(txt詳細6.Text)

        gudtMeisai(intIndex).intHINKUBN1 = mintHINKUBN1
        gudtMeisai(intIndex).intHINKUBN2 = fncCheck_CInt(txt品番区分.Text)
        gudtMeisai(intIndex).strHINKUBNNM = lbl品番区分_NM.Text

        gudtMeisai(intIndex).strKISETUNM = lbl季節_NM.Text
        gudtMeisai(intIndex).intLABELNO = fncCheck_CInt(txtタグ種別.Text)


        ' For a department with zone 1, the detail-1 name is stored as the department name; for
        ' any other zone, the department master's name is used.
        If gobjBumon.mudtBUMON(0).mintZONE = 1 Then
            gudtMeisai(intIndex).strBumonNm = lbl詳細1_NM.Text
        Else
            gudtMeisai(intIndex).strBumonNm = gobjBumon.mudtBUMON(0).mstrNM
        End If
        Return True
    End Function

    Private Sub btn設定_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn設定.Click

        ' Same path as F12: the form closes with Yes only when validation passes and the row has
        ' been written.
        If fnc実行() = True Then
            Me.DialogResult = Windows.Forms.DialogResult.Yes
            Me.Close()
        End If

    End Sub


    ''' <summary>
    ''' Sets the captions for the six detail items from the first six rows of gdtbKIKAK_0. With four
    ''' rows, captions 1-4 are set and 5-6 stay blank; rows past the sixth are ignored. It then
    ''' loads each field of the row chosen by gintIndex.
    ''' </summary>
    Private Sub subInitValue()
        Dim intShowItem As Integer
        Dim i As Integer
        Dim intIndex As Integer
        With Me
            '汎用管理項目（付帯情報）引く
            .lbl企画名1.Text = ""
            .lbl企画名2.Text = ""
            .lbl企画名3.Text = ""
            .lbl企画名4.Text = ""
            .lbl企画名5.Text = ""
            .lbl企画名6.Text = ""

            For i = 0 To gdtbKIKAK_0.Rows.Count - 1
                Select Case i
                    Case 0
                        .lbl企画名1.Text = gdtbKIKAK_0.Rows(i).Item("NM").ToString
                    Case 1
                        .lbl企画名2.Text = gdtbKIKAK_0.Rows(i).Item("NM").ToString
                    Case 2
                        .lbl企画名3.Text = gdtbKIKAK_0.Rows(i).Item("NM").ToString
                    Case 3
                        .lbl企画名4.Text = gdtbKIKAK_0.Rows(i).Item("NM").ToString
                    Case 4
                        .lbl企画名5.Text = gdtbKIKAK_0.Rows(i).Item("NM").ToString
                    Case 5
                        .lbl企画名6.Text = gdtbKIKAK_0.Rows(i).Item("NM").ToString
                End Select
            Next
        End With

        intIndex = gintIndex             'ST0301MF配列No

        '前データ取得　上(Maker)
        If txtMaker.Visible = True Then
            'ｺﾝﾎﾞﾎﾞｯｸｽﾃｷｽとともに初期化
            intShowItem = gudtMeisai(intIndex).intMAKER
            ' On a new row (gblnNewRow) with gintIndex above 1, a zero value is replaced by the
            ' previous row's value. For example, gintIndex 3 with intMAKER 0 while row 2 has 5
            ' shows 5. Row 1 never copies from row 0. The same rule repeats for each field below.
            If intShowItem = 0 And gintIndex > 1 And gblnNewRow = True Then
                'この画面を開く前  かつ　０行目で　＞値「0」の時
                intShowItem = gudtMeisai(gintIndex - 1).intMAKER
            End If
            txtMaker.Text = intShowItem.ToString
            ' Only positive codes are looked up; 0 leaves the name label blank.
            If 0 < intShowItem Then
                lblMakerNM.Text = fncGetNM_MyTable(gdtbMaker, intShowItem)
            Else
                lblMakerNM.Text = ""
            End If
        End If

        intShowItem = gudtMeisai(intIndex).intKISETU
        If intShowItem = 0 And gintIndex > 1 And gblnNewRow = True Then
            'この画面を開く前  かつ　０行目で　＞値「0」の時
            intShowItem = gudtMeisai(gintIndex - 1).intKISETU
        End If
        txt季節.Text = intShowItem.ToString
        If 0 < intShowItem Then
            lbl季節_NM.Text = fncGetNM_MyTable(gdtb季節, intShowItem)
        Else
            lbl季節_NM.Text = ""
        End If

        ' 買取委託 has no previous-row fallback. Values 0 and 1 are also used as item positions in
        ' cbo買取委託 to get the name; any other value shows in the text box with a blank label.
        txt買取委託.Text = gudtMeisai(intIndex).intITAK.ToString

        If gudtMeisai(intIndex).intITAK = 0 Or gudtMeisai(intIndex).intITAK = 1 Then
            lbl買取委託_NM.Text = cbo買取委託.Items(gudtMeisai(intIndex).intITAK).ToString.Trim
        Else
            lbl買取委託_NM.Text = ""
        End If

        intShowItem = gudtMeisai(intIndex).intKIKAKCD1
        If intShowItem = 0 And gintIndex > 1 And gblnNewRow = True Then
            'この画面を開く前  かつ　０行目で　＞値「0」の時
            intShowItem = gudtMeisai(gintIndex - 1).intKIKAKCD1
        End If
        txt詳細1.Text = intShowItem.ToString
        If 0 < intShowItem Then
            lbl詳細1_NM.Text = fncGetNM_MyTable(gdtbKIKAK(1), intShowItem)
        Else
            lbl詳細1_NM.Text = ""
        End If

        intShowItem = gudtMeisai(intIndex).intKIKAKCD2
        If intShowItem = 0 And gintIndex > 1 And gblnNewRow = True Then
            'この画面を開く前  かつ　０行目で　＞値「0」の時
            intShowItem = gudtMeisai(gintIndex - 1).intKIKAKCD2
        End If
        txt詳細2.Text = intShowItem.ToString
        If 0 < intShowItem Then
            lbl詳細2_NM.Text = fncGetNM_MyTable(gdtbKIKAK(2), intShowItem)
        Else
            lbl詳細2_NM.Text = ""
        End If
        intShowItem = gudtMeisai(intIndex).intKIKAKCD3
        If intShowItem = 0 And gintIndex > 1 And gblnNewRow = True Then
            'この画面を開く前  かつ　０行目で　＞値「0」の時
            intShowItem = gudtMeisai(gintIndex - 1).intKIKAKCD3
        End If
        txt詳細3.Text = intShowItem.ToString
        If 0 < intShowItem Then
            lbl詳細3_NM.Text = fncGetNM_MyTable(gdtbKIKAK(3), intShowItem)
        Else
            lbl詳細3_NM.Text = ""
        End If
        intShowItem = gudtMeisai(intIndex).intKIKAKCD4
        If intShowItem = 0 And gintIndex > 1 And gblnNewRow = True Then
            'この画面を開く前  かつ　０行目で　＞値「0」の時
            intShowItem = gudtMeisai(gintIndex - 1).intKIKAKCD4
        End If
        txt詳細4.Text = intShowItem.ToString
        If 0 < intShowItem Then
            lbl詳細4_NM.Text = fncGetNM_MyTable(gdtbKIKAK(4), intShowItem)
        Else
            lbl詳細4_NM.Text = ""
        End If

        intShowItem = gudtMeisai(intIndex).intKIKAKCD5
        If intShowItem = 0 And gintIndex > 1 And gblnNewRow = True Then
            'この画面を開く前  かつ　０行目で　＞値「0」の時
            intShowItem = gudtMeisai(gintIndex - 1).intKIKAKCD5
        End If
        txt詳細5.Text = intShowItem.ToString
        If 0 < intShowItem Then
            lbl詳細5_NM.Text = fncGetNM_MyTable(gdtbKIKAK(5), intShowItem)
        Else
            lbl詳細5_NM.Text = ""
        End If

        intShowItem = gudtMeisai(intIndex).intKIKAKCD6
        If intShowItem = 0 And gintIndex > 1 And gblnNewRow = True Then
            'この画面を開く前  かつ　０行目で　＞値「0」の時
            intShowItem = gudtMeisai(gintIndex - 1).intKIKAKCD6
        End If
        txt詳細6.Text = intShowItem.ToString
        If 0 < intShowItem Then
            lbl詳細6_NM.Text = fncGetNM_MyTable(gdtbKIKAK(6), intShowItem)
        Else
            lbl詳細6_NM.Text = ""
        End If

        ' Category has a second fallback. A zero that was not taken from the previous row becomes
        ' gintIniHINKUBUN. On a new row past the first, a zero copied from the previous row stays
        ' 0, and the field is then shown empty rather than as "0".
        intShowItem = gudtMeisai(intIndex).intHINKUBN2
        If intShowItem = 0 And gintIndex > 1 And gblnNewRow = True Then
            'この画面を開く前  かつ　０行目で　＞値「0」の時
            intShowItem = gudtMeisai(gintIndex - 1).intHINKUBN2
        Else
            If intShowItem = 0 Then
                intShowItem = gintIniHINKUBUN
            End If
        End If
        If 0 < intShowItem Then
            txt品番区分.Text = intShowItem.ToString
            lbl品番区分_NM.Text = fncGetNM_MyTable(gdtb品番区分名, intShowItem)
        Else
            txt品番区分.Text = ""
            lbl品番区分_NM.Text = ""
        End If

        intShowItem = gudtMeisai(intIndex).intLABELNO
        If intShowItem = 0 And gintIndex > 1 And gblnNewRow = True Then
            'この画面を開く前  かつ　０行目で　＞値「0」の時
            intShowItem = gudtMeisai(gintIndex - 1).intLABELNO
        End If
        ' When no tag type is found, the default is 1. The text is therefore always a positive
        ' number here, which the CInt lookup below depends on.
        If 0 < intShowItem Then
            txtタグ種別.Text = intShowItem.ToString
        Else
            txtタグ種別.Text = "1"
        End If
        lblタグ種別_NM.Text = fncGetNM_MyTable(gdtbLABEL, CInt(txtタグ種別.Text))
    End Sub

    ''' <summary>
    ''' Checks the fields in screen order and returns the first failure code, or 0. The brand is
    ''' checked only when visible, and its code must exist, 0 included. Season 0 is allowed. 買取委託
    ''' must be exactly "0" or "1". Category and tag type must exist, 0 included.
    ''' </summary>
    Private Function fncCheck_txtValue() As Integer
        Dim strMasterNM As String = ""
        Dim intCD As Integer

        'チェック部分は
        '　　　テキストチェンジで、新データセット、計算、保持を行う　＆　行選択もOK
        With Me
            '---Maker --- Start
            If txtMaker.Visible = True Then
                intCD = fncCheck_CInt(txtMaker.Text)
                strMasterNM = fncGetNM_MyTable(gdtbMaker, intCD)
                If strMasterNM = C_NM_NG Then
                    Return 30
                End If
            End If
            '---Maker --- end

            '---Kisetu --- Start
            intCD = fncCheck_CInt(txt季節.Text)
            strMasterNM = fncGetNM_MyTable(gdtb季節, intCD)
            If strMasterNM = C_NM_NG AndAlso 0 < intCD Then
                Return 1
            End If
            '---Kisetu --- end

            '---Item(買取委託) --- Staet
            If txt買取委託.Text <> "0" And txt買取委託.Text <> "1" Then
                Return 2
            End If
            '---Item(買取委託) --- end

            '---KIKAK1 --- Start
            intCD = fncCheck_CInt(txt詳細1.Text)
            ' Detail 1 may be left at 0 only for a zone-0 department. For example, zone 0 with
            ' code 0 skips the lookup, while zone 1 with code 0 must find 0 in gdtbKIKAK(1).
            If (gobjBumon.mudtBUMON(0).mintZONE <> 0 OrElse 0 <> intCD) Then
                strMasterNM = fncGetNM_MyTable(gdtbKIKAK(1), intCD)
                If strMasterNM = C_NM_NG Then
                    Return 11
                End If
            End If
            '---KIKAK1 --- end

            '---KIKAK2 --- Start
            intCD = fncCheck_CInt(txt詳細2.Text)
            ' Details 2-6 may be 0 only when their table has no rows. For example, code 0 with
            ' three rows in gdtbKIKAK(2) returns 12; a non-zero code must exist in the table.
            If (intCD = 0) Then
                If (0 < gdtbKIKAK(2).Rows.Count) Then
                    Return 12
                End If
            Else
                If (C_NM_NG = fncGetNM_MyTable(gdtbKIKAK(2), intCD)) Then
                    Return 12
                End If
            End If

            '---KIKAK2 --- end

            '---KIKAK3 --- Start
            intCD = fncCheck_CInt(txt詳細3.Text)
            If (intCD = 0) Then
                If (0 < gdtbKIKAK(3).Rows.Count) Then
                    Return 13
                End If
            Else
                If (C_NM_NG = fncGetNM_MyTable(gdtbKIKAK(3), intCD)) Then
                    Return 13
                End If
            End If

            '---KIKAK3 --- end

            '---KIKAK4 --- Start
            intCD = fncCheck_CInt(txt詳細4.Text)

            If (intCD = 0) Then
                If (0 < gdtbKIKAK(4).Rows.Count) Then
                    Return 14
                End If
            Else
                If (C_NM_NG = fncGetNM_MyTable(gdtbKIKAK(4), intCD)) Then
                    Return 14
                End If
            End If
            '---KIKAK4 --- end

            '---KIKAK5 --- Start
            intCD = fncCheck_CInt(txt詳細5.Text)

            If (intCD = 0) Then
                If (0 < gdtbKIKAK(5).Rows.Count) Then
                    Return 15
                End If
            Else
                If (C_NM_NG = fncGetNM_MyTable(gdtbKIKAK(5), intCD)) Then
                    Return 15
                End If
            End If
            '---KIKAK5 --- end

            '---KIKAK6 --- Start
            intCD = fncCheck_CInt(txt詳細6.Text)
            If (intCD = 0) Then
                If (0 < gdtbKIKAK(6).Rows.Count) Then
                    Return 16
                End If
            Else
                If (C_NM_NG = fncGetNM_MyTable(gdtbKIKAK(6), intCD)) Then
                    Return 16
                End If
            End If
            '---KIKAK6 --- end

            '---HINKUBUN　--- Start
            intCD = fncCheck_CInt(txt品番区分.Text)
            strMasterNM = fncGetNM_MyTable(gdtb品番区分名, intCD)
            If strMasterNM = C_NM_NG Then
                Return 20
            End If
            '---HINKUBUN　--- end

            '---LABELNO　--- Start
            intCD = fncCheck_CInt(txtタグ種別.Text)
            strMasterNM = fncGetNM_MyTable(gdtbLABEL, intCD)
            If strMasterNM = C_NM_NG Then
                Return 21
            End If
            '---LABELNO　--- end

        End With

        Return 0

    End Function

    '*******************************************************************
    ' 機能      : 取得マスター処理
    ' 返り値    : マスター取得時 取得値（member）
    ' 機能説明  : 取得したマスター(CD)を返す・該当なし-1
    '*******************************************************************
    Private Function fnc検索ByMasterGet(ByVal intMaster As Integer, Optional ByVal lblNM As Label = Nothing) As Long

        ' Opens the shared master-search dialog gFrmMs_Get for one master and returns the picked
        ' code, or -1 when nothing was picked. When a label is given, it also receives the picked
        ' name.
        Dim lngSub As Long

        '-------------------------------------------------
        '---検索するマスター設定--------
        '-------------------------------------------------
        lngSub = -1
        ' gFrmMs_Get is a single shared instance, so both range conditions are cleared on each
        ' call. Otherwise values left by an earlier caller would carry into this search.
        With gFrmMs_Get
            .mblnInCond1_Flag = False : .mstrInCond1_Name = "" : .mlngInCond1_From = 0 : .mlngInCond1_To = 0
            .mblnInCond2_Flag = False : .mstrInCond2_Name = "" : .mlngInCond2_From = 0 : .mlngInCond2_To = 0

            ' The dialog receives the absolute master number, for example 9 for -9. The Select on
            ' the result below still uses the signed intMaster.
            If intMaster < 0 Then
                .mintInMaster = intMaster * -1
            Else
                .mintInMaster = intMaster
            End If

            .mintInKaisya = gintIni会社
            ' A code-range condition is set only for masters 3, 5, 8 and 31. Master 9, which this
            ' form uses, gets none, and the dialog height is changed only when a condition is on.
            Select Case .mintInMaster
                Case 3      '店舗マスター
                    .mblnInCond1_Flag = True : .mstrInCond1_Name = "店舗:" : .mlngInCond1_From = 0 : .mlngInCond1_To = 999
                Case 5      '部門マスター
                    .mblnInCond1_Flag = True : .mstrInCond1_Name = "部門:" : .mlngInCond1_From = 0 : .mlngInCond1_To = 9999
                Case 8      '仕入先マスター
                    .mblnInCond1_Flag = True : .mstrInCond1_Name = "仕入先:" : .mlngInCond1_From = 1 : .mlngInCond1_To = 999999
                Case 31     '仕入事業部マスター
                    .mblnInCond1_Flag = True : .mstrInCond1_Name = "仕入事業部:" : .mlngInCond1_From = 1 : .mlngInCond1_To = 999999
            End Select

            If .mblnInCond1_Flag = True Then
                .Height = 500
                If .mblnInCond2_Flag = True Then .Height = 525
            End If

        End With

        ' ShowDialog blocks until the search closes, and Refresh then repaints this form before
        ' the result is read.
        Call gFrmMs_Get.ShowDialog()
        Me.Refresh()
        With gFrmMs_Get
            ' mblnOutFlag marks a pick. Focus then moves to the next control except for master 5,
            ' and the picked code and trimmed name are taken. Without a pick, lngSub keeps its
            ' starting -1.
            If .mblnOutFlag = True Then
                '値返し
                Select Case intMaster
                    Case 5  '部門'
                    'Trueで フォーカスイン
                    Case Else
                        Me.SelectNextControl(Me.ActiveControl, True, True, True, True)
                End Select


                lngSub = .mlngOutCD
                If Not lblNM Is Nothing Then
                    lblNM.Text = .mstrOutNM.TrimEnd
                End If
            End If
        End With
        Return lngSub
    End Function

End Class
