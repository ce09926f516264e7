''' <summary>
''' frm品番情報: what it shows, checks and saves; its NnsTextBox boxes; the brand search (frmMASTER_GET).
''' </summary>
Public Class HinbanDialogTests

    Public Sub New()
        subStart()
        ReDim gudtMeisai(C_MAX_GYO)
    End Sub

    <Fact>
    Public Sub F12SavesTheRow()
        Dim strShown() As String = Nothing
        Dim rtn As DialogResult = fncShow品番情報(1, "10",
            Sub(frm)
                Dim f As frm品番情報 = DirectCast(frm, frm品番情報)
                strShown = {f.lbl企画名1.Text, f.lbl企画名6.Text, f.txt品番区分.Text, f.lbl品番区分_NM.Text, f.txtタグ種別.Text}
                subFill(f)
                subRaise(f, "OnKeyDown", New KeyEventArgs(Keys.F12))
            End Sub)
        Assert.Equal(DialogResult.Yes, rtn)
        Assert.Equal({"アイテム", "襟", "2", "企画", "1"}, strShown)
        With gudtMeisai(1)
            Assert.Equal({2, 1, 1, 1, 2, 0, 20, 3, 2}, {.intMAKER, .intKISETU, .intITAK, .intKIKAKCD1, .intKIKAKCD2, .intKIKAKCD6, .intHINKUBN1, .intHINKUBN2, .intLABELNO})
            Assert.Equal({"春", "セール", "レディース"}, {.strKISETUNM, .strHINKUBNNM, .strBumonNm})
        End With
    End Sub

    ' Each wrong code shows the form's message, puts the focus on its box and writes nothing.
    <Theory>
    <InlineData("txtMaker", "0")>
    <InlineData("txt季節", "9")>
    <InlineData("txt買取委託", "2")>
    <InlineData("txt詳細1", "7")>
    <InlineData("txt詳細2", "0")>
    <InlineData("txt品番区分", "0")>
    <InlineData("txtタグ種別", "9")>
    Public Sub WrongCodeKeepsTheDialogOnThatBox(ByVal strBox As String, ByVal strValue As String)
        Dim strMSG As String = ""
        Dim strFocus As String = ""
        Dim rtn As DialogResult = fncShow品番情報(1, "10",
            Sub(frm)
                Dim f As frm品番情報 = DirectCast(frm, frm品番情報)
                subFill(f)
                DirectCast(f.Controls(strBox), TextBox).Text = strValue
                f.btn設定.PerformClick()
                strFocus = f.ActiveControl.Name
                subRaise(f, "OnKeyDown", New KeyEventArgs(Keys.F1))
            End Sub,
            Sub(frm)
                strMSG = fncMessage(frm)
                frm.Close()
            End Sub)
        Assert.Equal(DialogResult.Cancel, rtn)
        Assert.Equal("正しくない設定値の項目があります", strMSG)
        Assert.Equal(strBox, strFocus)
        Assert.Equal(0, gudtMeisai(1).intKISETU)
    End Sub

    ' Department 20 has zone 1: detail 1 may not be 0, and the row takes detail 1's name as its
    ' department name.
    <Fact>
    Public Sub ZoneOneDepartmentNeedsDetailOneAndTakesItsName()
        Dim strFocus As String = ""
        Dim rtn As DialogResult = fncShow品番情報(1, "20",
            Sub(frm)
                Dim f As frm品番情報 = DirectCast(frm, frm品番情報)
                subType(f.txtMaker, "1")
                f.btn設定.PerformClick()
                strFocus = f.ActiveControl.Name
                subType(f.txt詳細1, "1")
                f.btn設定.PerformClick()
            End Sub,
            Sub(frm) frm.Close())
        Assert.Equal(DialogResult.Yes, rtn)
        Assert.Equal("txt詳細1", strFocus)
        Assert.Equal("ジャケット", gudtMeisai(1).strBumonNm)
    End Sub

    ' A new row after the first starts from the row above where its own values are 0; buy/consign
    ' is not carried over.
    <Fact>
    Public Sub NewRowStartsFromTheRowAbove()
        Dim strShown() As String = Nothing
        gudtMeisai(1) = New clsHACY.ClsHACY.Data_M With {.intMAKER = 2, .intKISETU = 3, .intITAK = 1, .intKIKAKCD1 = 2, .intHINKUBN2 = 1, .intLABELNO = 2}
        gudtMeisai(2).intKISETU = 4
        fncShow品番情報(2, "10",
            Sub(frm)
                Dim f As frm品番情報 = DirectCast(frm, frm品番情報)
                strShown = {f.txtMaker.Text, f.lblMakerNM.Text, f.txt季節.Text, f.lbl季節_NM.Text, f.txt買取委託.Text, f.txt詳細1.Text, f.lbl詳細1_NM.Text, f.txt品番区分.Text, f.txtタグ種別.Text}
                f.btnClose.PerformClick()
            End Sub)
        Assert.Equal({"2", "ブランドB", "4", "冬", "0", "2", "スカート", "1", "2"}, strShown)
    End Sub

    <Fact>
    Public Sub BrandRowOnlyWhereSnameTurnsItOn()
        Dim blnVisible As Boolean = True
        gintUseMaker = 0
        Dim rtn As DialogResult = fncShow品番情報(1, "10",
            Sub(frm)
                Dim f As frm品番情報 = DirectCast(frm, frm品番情報)
                blnVisible = f.txtMaker.Visible
                subType(f.txt詳細1, "1")
                subType(f.txt詳細2, "1")
                f.btn設定.PerformClick()
            End Sub)
        subStart()
        Assert.False(blnVisible)
        Assert.Equal(DialogResult.Yes, rtn)
        Assert.Equal(0, gudtMeisai(1).intMAKER)
    End Sub

    ' Home on the brand opens the master search; a pick sets the code and name, and the next
    ' showing starts unanswered, so a cancel keeps the code.
    <Fact>
    Public Sub HomeOnBrandPicksFromTheMasterSearch()
        Dim strPicked() As String = Nothing
        Dim strAfterCancel() As String = Nothing
        fncShow品番情報(1, "10",
            Sub(frm)
                Dim f As frm品番情報 = DirectCast(frm, frm品番情報)
                subRaise(f.txtMaker, "OnKeyDown", New KeyEventArgs(Keys.Home))
                strPicked = {f.txtMaker.Text, f.lblMakerNM.Text}
                subRaise(f.txtMaker, "OnKeyDown", New KeyEventArgs(Keys.Home))
                strAfterCancel = {f.txtMaker.Text, f.lblMakerNM.Text, gFrmMs_Get.mblnOutFlag.ToString}
                f.btnClose.PerformClick()
            End Sub,
            Sub(frm)
                Dim f As frmMASTER_GET.mfrmMASTER_GET = DirectCast(frm, frmMASTER_GET.mfrmMASTER_GET)
                f.dgvList.CurrentCell = f.dgvList.Rows(1).Cells(0)
                f.btnOK.PerformClick()
            End Sub,
            Sub(frm) DirectCast(frm, frmMASTER_GET.mfrmMASTER_GET).btnCancel.PerformClick())
        Assert.Equal({"2", "ブランドB"}, strPicked)
        Assert.Equal({"2", "ブランドB", "False"}, strAfterCancel)
    End Sub

    ' The Designer's boxes: digits only, the text selected on entry, Enter moves on, an empty box takes its default, and a
    ' value out of range shows the message and keeps the focus.
    <Fact>
    Public Sub NnsTextBoxTakesDigitsAndChecksOnLeaving()
        Dim blnHandled As New List(Of Boolean)
        Dim strNext As String = ""
        Dim strMSG As String = ""
        Dim e As New ComponentModel.CancelEventArgs
        Dim strDefault As String = ""
        Dim intSelected As Integer
        fncShow品番情報(1, "10",
            Sub(frm)
                Dim f As frm品番情報 = DirectCast(frm, frm品番情報)
                For Each ch As Char In "5a-."
                    Dim k As New KeyPressEventArgs(ch)
                    subRaise(f.txt詳細1, "OnKeyPress", k)
                    blnHandled.Add(k.Handled)
                Next
                f.txt季節.Focus()
                intSelected = f.txt季節.SelectionLength
                subRaise(f.txt季節, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                strNext = f.ActiveControl.Name
                f.txt詳細1.Text = ""
                subRaise(f.txt詳細1, "OnValidating", New ComponentModel.CancelEventArgs)
                strDefault = f.txt詳細1.Text
                f.txt詳細1.Text = "1000"
                subRaise(f.txt詳細1, "OnValidating", e)
                f.txt詳細1.Text = "0"
                f.btnClose.PerformClick()
            End Sub,
            Sub(frm)
                strMSG = fncMessage(frm)
                frm.Close()
            End Sub)
        Assert.Equal({False, True, True, True}, blnHandled)
        Assert.Equal(1, intSelected)
        Assert.Equal("txt買取委託", strNext)
        Assert.Equal("0", strDefault)
        Assert.True(e.Cancel)
        Assert.Equal("入力の値が正しくありません", strMSG)
    End Sub

    ' A brand clicked in the opened list is set, and the combo is back at its closed width.
    <Fact>
    Public Sub BrandPickedFromTheListKeepsTheComboWidth()
        Dim intWidth() As Integer = Nothing
        Dim strPicked() As String = Nothing
        fncShow品番情報(1, "10",
            Sub(frm)
                Dim f As frm品番情報 = DirectCast(frm, frm品番情報)
                Dim intClosed As Integer = f.cboMaker.Width
                f.cboMaker.DroppedDown = True
                ' Mono's list of an open combo, clicked on its second row.
                Dim lst As Control = DirectCast(GetType(ComboBox).GetField("listbox_ctrl", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f.cboMaker), Control)
                subRaise(lst, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 5, f.cboMaker.ItemHeight + 2, 0))
                intWidth = {intClosed, f.cboMaker.Width}
                strPicked = {f.txtMaker.Text, f.lblMakerNM.Text}
                f.btnClose.PerformClick()
            End Sub)
        Assert.Equal({"2", "ブランドB"}, strPicked)
        Assert.Equal(intWidth(0), intWidth(1))
    End Sub
End Class
