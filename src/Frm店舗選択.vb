Imports System.Data.OracleClient

Namespace Frm店舗選択
    ''' <summary>
    ''' 店舗選択: lists the company's stores, each with a tick. OK hands back every store in
    ''' mudtTENPO_SET (blnTSEL True where ticked) and the ticked table in mdtbMain.
    ''' </summary>
    Public Class mFrm店舗選択
        Inherits Form

        Public Structure T_Data
            Dim blnTSEL As Boolean  '選択
            Dim intCd As Integer    '店舗CD
            Dim strTNM As String    '店略称
        End Structure

        ''' <summary>
        ''' 店舗グループ。このプログラムは受け渡すのみ。
        ''' </summary>
        Public Structure G_Data
            Dim intCd As Integer
        End Structure

        Public mcnnMate As OracleConnection
        Public gobjcommDB As clsCommDB.mclsCommDB
        Public mstr名称 As String = ""
        Public mint店舗選択 As Integer
        Public mintTenpo_Max As Integer
        Public mudtTENPO_SET() As T_Data
        Public mintGroup_Max As Integer
        Public mudtGROUP_SET() As G_Data
        Public mdtbMain As New DataTable
        Public mblnOutFlag As Boolean

        Private mdtbShow As DataTable   '表示中(OKでmdtbMainへ)
        Friend WithEvents dgvTenpo As New DataGridView
        Friend WithEvents btnOK As New Button
        Friend WithEvents btnCancel As New Button

        Public Sub New()
            Size = New Size(400, 450)
            StartPosition = FormStartPosition.CenterScreen
            With dgvTenpo
                .Dock = DockStyle.Fill
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            End With
            btnOK.Text = "OK"
            btnOK.Dock = DockStyle.Bottom
            btnCancel.Text = "キャンセル"
            btnCancel.Dock = DockStyle.Bottom
            btnCancel.DialogResult = DialogResult.Cancel
            CancelButton = btnCancel
            Controls.AddRange(New Control() {dgvTenpo, btnOK, btnCancel})
        End Sub

        ' A handed table with rows is shown with its ticks; an empty one or Nothing arrays mean a
        ' fresh list. The dialog works on a copy, so a cancel changes nothing.
        Private Sub mFrm店舗選択_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            Text = mstr名称
            If mdtbMain Is Nothing OrElse mdtbMain.Rows.Count = 0 OrElse mudtTENPO_SET Is Nothing Then
                mdtbShow = New DataTable
                mdtbShow.Columns.Add("TSEL", GetType(Boolean)).DefaultValue = False
                clsCommDB.mclsMaster.fncSelect(mcnnMate, mdtbShow, "SELECT CD, NM FROM TENPO WHERE KAISYA = :KAISYA ORDER BY CD", "KAISYA", CInt(gobjcommDB.Xml初期設定.Xml会社))
                mdtbShow.Columns("CD").ReadOnly = True
                mdtbShow.Columns("NM").ReadOnly = True
            Else
                mdtbShow = mdtbMain.Copy
            End If
            dgvTenpo.DataSource = mdtbShow
        End Sub

        Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
            dgvTenpo.EndEdit()
            mintTenpo_Max = mdtbShow.Rows.Count
            ReDim mudtTENPO_SET(mintTenpo_Max - 1)
            For i As Integer = 0 To mintTenpo_Max - 1
                mudtTENPO_SET(i).blnTSEL = CBool(mdtbShow.Rows(i)("TSEL"))
                mudtTENPO_SET(i).intCd = CInt(mdtbShow.Rows(i)("CD"))
                mudtTENPO_SET(i).strTNM = CStr(mdtbShow.Rows(i)("NM"))
            Next
            If mudtGROUP_SET Is Nothing Then mudtGROUP_SET = New G_Data() {}
            mdtbMain = mdtbShow
            mblnOutFlag = True
            Close()
        End Sub
    End Class
End Namespace
