Imports System.Data.OracleClient

Namespace frmMASTER_GET
    ''' <summary>
    ''' マスター共通検索: lists the codes and names of master mintInMaster for company mintInKaisya.
    ''' A chosen row sets mblnOutFlag, mlngOutCD and mstrOutNM; closing without one leaves
    ''' mblnOutFlag False.
    ''' </summary>
    Public Class mfrmMASTER_GET
        Inherits Form

        Public mcnnMate As OracleConnection
        Public mobjCmn As clsCommDB.mclsCommDB
        ''' <summary>
        ''' Only 9 runs a query. Any other value shows an empty list, so nothing can be chosen.
        ''' </summary>
        Public mintInMaster As Integer
        Public mintInKaisya As Integer
        Public mblnInCond1_Flag As Boolean
        Public mstrInCond1_Name As String = ""
        Public mlngInCond1_From As Long
        Public mlngInCond1_To As Long
        Public mblnInCond2_Flag As Boolean
        Public mstrInCond2_Name As String = ""
        Public mlngInCond2_From As Long
        Public mlngInCond2_To As Long
        Public mblnOutFlag As Boolean
        ''' <summary>
        ''' These are not reset when the form is shown again, so read them only when mblnOutFlag is
        ''' True.
        ''' </summary>
        Public mlngOutCD As Long
        Public mstrOutNM As String = ""

        Friend WithEvents dgvList As New DataGridView
        Friend WithEvents btnOK As New Button
        Friend WithEvents btnCancel As New Button

        Public Sub New()
            Text = "マスター検索"
            Size = New Size(400, 450)
            StartPosition = FormStartPosition.CenterScreen
            KeyPreview = True
            With dgvList
                .Dock = DockStyle.Fill
                .ReadOnly = True
                .AllowUserToAddRows = False
                .MultiSelect = False
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            End With
            btnOK.Text = "決定"
            btnOK.Dock = DockStyle.Bottom
            btnCancel.Text = "キャンセル"
            btnCancel.Dock = DockStyle.Bottom
            ' Escape or this button closes without touching the outputs, so mblnOutFlag stays
            ' False from the latest showing.
            btnCancel.DialogResult = DialogResult.Cancel
            CancelButton = btnCancel
            Controls.AddRange(New Control() {dgvList, btnOK, btnCancel})
        End Sub

        ' The one instance is shown again and again: each showing starts unanswered and lists again.
        Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
            ' A new table each time keeps rows from an earlier showing from piling up.
            Dim dtb As New DataTable
            MyBase.OnVisibleChanged(e)
            ' VisibleChanged also fires on hiding and closing. Then nothing is reset or reloaded,
            ' so a just-set answer survives.
            If Visible = False Then Return
            mblnOutFlag = False
            If mintInMaster = 9 Then    'メーカー(ブランド)マスター
                clsCommDB.mclsMaster.fncSelect(mcnnMate, dtb, "SELECT CD, NM FROM MAKER WHERE KAISYA = :KAISYA ORDER BY CD", "KAISYA", mintInKaisya)
            End If
            dgvList.DataSource = dtb
        End Sub

        Private Sub subSelect() Handles btnOK.Click, dgvList.CellDoubleClick
            ' With an empty list there is no current row, so the form stays open.
            If dgvList.CurrentRow Is Nothing Then Return
            ' The cells are found by the CD and NM aliases of the SELECT.
            mlngOutCD = CLng(dgvList.CurrentRow.Cells("CD").Value)
            mstrOutNM = CStr(dgvList.CurrentRow.Cells("NM").Value)
            mblnOutFlag = True
            Close()
        End Sub

        Private Sub dgvList_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles dgvList.KeyDown
            ' Enter chooses the row just as the button or a double click does.
            If e.KeyCode = Keys.Enter Then
                e.Handled = True
                subSelect()
            End If
        End Sub
    End Class
End Namespace
