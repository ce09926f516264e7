''' <summary>
''' modST0301MF_Get's lists for the company in the settings file, and the name look-up.
''' </summary>
Public Class MasterListTests

    <Fact>
    Public Sub ListsLoadTheCompanysCodesAndNames()
        Dim cbo As New ComboBox
        subStart()
        ' The store list is the only one given a combo here; the asserts below check that it is
        ' bound to gdtbTENPO with NM as the shown column.
        subMF_Index_Get_Tenpo(cbo)
        subMF_Index_Get_Siire()
        subMF_Index_Get_Tanto()
        subMF_Index_Get_Bumon()
        subMF_Index_Get_事業部()

        ' Store codes come back in the order 1, 2, 3, 90.
        Assert.Equal({1, 2, 3, 90}, gdtbTENPO.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("CD"))))
        Assert.Equal("駅前店", fncGetNM_MyTable(gdtbTENPO, 2))
        Assert.Equal("B繊維", fncGetNM_MyTable(gdtbSIIRE, 200))
        ' The staff list is looked up with a Long code, while the other lists take Integer codes.
        Assert.Equal("佐藤", fncGetNM_MyTable(gdtbTANTO, 2L))
        Assert.Equal("メンズ", fncGetNM_MyTable(gdtbBUMON, 20))
        Assert.Equal("セールタグ", fncGetNM_MyTable(gdtbLABEL, 2))
        Assert.Equal("ブランドB", fncGetNM_MyTable(gdtbMaker, 2))
        Assert.Equal({90}, gdtb事業部.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("CD"))))
        Assert.Same(gdtbTENPO, cbo.DataSource)
        Assert.Equal("NM", cbo.DisplayMember)
        ' mobjDENP_Get holds its own store and staff tables, which are separate objects from the
        ' globals but hold the same names.
        Assert.NotSame(gdtbTENPO, mobjDENP_Get.gdtbTENPO)
        Assert.Equal("郊外店", fncGetNM_MyTable(mobjDENP_Get.gdtbTENPO, 3))
        Assert.Equal("山田", fncGetNM_MyTable(mobjDENP_Get.gdtbTANTO, 1L))
    End Sub

    <Fact>
    Public Sub ListsAreRefilledInPlace()
        subStart()
        subMF_Index_Get_Tenpo()
        Dim dtb As DataTable = gdtbTENPO
        gdtbTENPO.Rows.Add(5, "閉店")
        ' A second fill reuses the same DataTable and drops the row added by hand, so the count is
        ' back to 4 and code 5 gives C_NM_NG.
        subMF_Index_Get_Tenpo()
        Assert.Same(dtb, gdtbTENPO)
        Assert.Equal(4, gdtbTENPO.Rows.Count)
        Assert.Equal(C_NM_NG, fncGetNM_MyTable(gdtbTENPO, 5))
    End Sub

    <Fact>
    Public Sub OtherNamesSkipTheListsOwnName()
        subStart()
        ' subStart fills the season list through subMF_Index_Get_その他名 with codes 1 to 4.
        Assert.Equal({1, 2, 3, 4}, gdtb季節.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("CD"))))
        Assert.Equal("冬", fncGetNM_MyTable(gdtb季節, 4))
        ' Code 0 is not in the list, so the look-up gives C_NM_NG.
        Assert.Equal(C_NM_NG, fncGetNM_MyTable(gdtb季節, 0))
        ' A table of Nothing gives an empty string, not C_NM_NG.
        Assert.Equal("", fncGetNM_MyTable(Nothing, 1))
    End Sub
End Class
