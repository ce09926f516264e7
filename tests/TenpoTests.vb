''' <summary>
''' Distribution stores: fncShowAllTenpo with Frm店舗選択, and subGetKOSU.
''' </summary>
Public Class TenpoTests

    ''' <summary>
    ''' Returns the codes of the rows whose TSEL box is ticked in an open store dialog.
    ''' </summary>
    Private Shared Function fncTicked(ByVal frm As Form) As Integer()
        Return DirectCast(frm, Frm店舗選択.mFrm店舗選択).dgvTenpo.Rows.Cast(Of DataGridViewRow)() _
            .Where(Function(r) CBool(r.Cells("TSEL").Value)).Select(Function(r) CInt(r.Cells("CD").Value)).ToArray()
    End Function

    <Fact>
    Public Sub ChosenStoresComeBackAndAreShownAgain()
        Dim blnRtn As Boolean
        Dim intTicked() As Integer = Nothing
        Dim lst As New List(Of DistriTenpo)
        subStart()

        ' Ticking only code 2 and pressing OK makes fncShowAllTenpo return True and fill lst.
        subAnswer(Sub() blnRtn = fncShowAllTenpo(1, lst),
                  Sub(frm)
                      Dim f As Frm店舗選択.mFrm店舗選択 = DirectCast(frm, Frm店舗選択.mFrm店舗選択)
                      Assert.Equal("分配店舗", f.Text)
                      For Each row As DataGridViewRow In f.dgvTenpo.Rows
                          row.Cells("TSEL").Value = (CInt(row.Cells("CD").Value) = 2)
                      Next
                      f.btnOK.PerformClick()
                  End Sub)
        Assert.True(blnRtn)
        Dim udt As DistriTenpo = Assert.Single(lst)
        ' The chosen store comes back with its code and name as strings, and with both quantities
        ' "0".
        Assert.Equal({"2", "駅前店", "0", "0"}, {udt.strCD, udt.strNM, udt.strKOSU, udt.strInSIIRE})

        ' The next call shows the same ticks; ticking another and cancelling changes nothing.
        subAnswer(Sub() blnRtn = fncShowAllTenpo(1, lst),
                  Sub(frm)
                      intTicked = fncTicked(frm)
                      Dim f As Frm店舗選択.mFrm店舗選択 = DirectCast(frm, Frm店舗選択.mFrm店舗選択)
                      ' Ticking another row and then cancelling makes the call return False and
                      ' leaves lst as it was.
                      f.dgvTenpo.Rows(0).Cells("TSEL").Value = True
                      f.btnCancel.PerformClick()
                  End Sub)
        Assert.False(blnRtn)
        ' The ticks shown on the next call come from lst, which still holds only code 2.
        Assert.Equal({2}, intTicked)
        Assert.Equal("2", Assert.Single(lst).strCD)

        ' A third showing, closed without a button, still shows only code 2, so the tick from the
        ' cancelled dialog was not kept.
        subAnswer(Sub() fncShowAllTenpo(1, lst),
                  Sub(frm)
                      intTicked = fncTicked(frm)
                      frm.Close()
                  End Sub)
        Assert.Equal({2}, intTicked)
    End Sub

    <Fact>
    Public Sub KosuAddsUpTheDistributionStores()
        ' The 99 starting values show that subGetKOSU replaces both totals rather than adding to
        ' them.
        Dim dec発注 As Decimal = 99
        Dim dec仕入 As Decimal = 99
        Dim lst As New List(Of MrsSub) From {
            New MrsSub With {.decKOSU = 3, .decInSIIRE = 2},
            New MrsSub With {.decKOSU = 5, .decInSIIRE = 5}}
        ' The order totals come from decKOSU (3 + 5 = 8) and the received totals from decInSIIRE
        ' (2 + 5 = 7).
        subGetKOSU(lst, dec発注, dec仕入)
        Assert.Equal(8D, dec発注)
        Assert.Equal(7D, dec仕入)
    End Sub
End Class
