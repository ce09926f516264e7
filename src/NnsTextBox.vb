Imports System.ComponentModel

Namespace NnsTextBox
    ''' <summary>
    ''' 入力チェック付きテキストボックス
    ''' </summary>
    Public Class NnsTextBox
        Inherits TextBox

        ''' <summary>
        ''' USE_MODE has only 数字用, at value 0, so a new box whose NnsMode is never set already
        ''' filters its keys as digits.
        ''' </summary>
        Public Enum USE_MODE
            数字用
        End Enum

        Public Enum CHAR_MODE
            Normal
        End Enum

        Public NnsCharMode As CHAR_MODE
        Public NnsDecimal As Integer                '小数桁数
        Public NnsDefault As String = ""            '空欄で抜けたときの値
        Public NnsErrValue As Boolean
        Public NnsExitCheck As Boolean              '抜けるときのチェック
        Public NnsFormat As String = ""
        Public NnsMaxByte As Short
        Public NnsMaxValue As Decimal
        Public NnsMinValue As Decimal
        Public NnsMode As USE_MODE
        Public NnsMsg As String = ""                '範囲外のメッセージ
        Public NnsNextFocus As Boolean              'Enterで次へ
        Public NnsOnlyChar As String = ""
        Public NnsSelAll As Boolean                 '入るとき全選択
        Public Nnsﾏｲﾅｽ As Boolean                   'マイナス可

        ''' <summary>
        ''' NnsSelAll defaults to False, so text is selected on entering only where a form sets it.
        ''' </summary>
        Protected Overrides Sub OnEnter(ByVal e As EventArgs)
            MyBase.OnEnter(e)
            If NnsSelAll Then SelectAll()
        End Sub

        ' 数字用: digits only, a minus sign only with Nnsﾏｲﾅｽ, a decimal point only with NnsDecimal > 0.
        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            ' Control characters such as Backspace always pass. A minus sign or point can be typed
            ' anywhere and more than once, so "1-2" gets into the box, fails Decimal.TryParse when
            ' leaving and shows NnsMsg.
            If NnsMode = USE_MODE.数字用 AndAlso Not Char.IsControl(e.KeyChar) _
               AndAlso Not (e.KeyChar >= "0"c AndAlso e.KeyChar <= "9"c) _
               AndAlso Not (e.KeyChar = "-"c AndAlso Nnsﾏｲﾅｽ) _
               AndAlso Not (e.KeyChar = "."c AndAlso NnsDecimal > 0) Then
                e.Handled = True
            End If
            MyBase.OnKeyPress(e)
        End Sub

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            ' SuppressKeyPress keeps the Enter character from reaching OnKeyPress.
            ' SelectNextControl moves forward over tab stops and wraps past the last one.
            If NnsNextFocus AndAlso e.KeyCode = Keys.Enter Then
                e.SuppressKeyPress = True
                Parent.SelectNextControl(Me, True, True, True, True)
            End If
        End Sub

        ' An empty box takes NnsDefault; a number outside NnsMinValue to NnsMaxValue shows NnsMsg
        ' and keeps the focus.
        Protected Overrides Sub OnValidating(ByVal e As CancelEventArgs)
            Dim decValue As Decimal
            MyBase.OnValidating(e)
            ' With NnsExitCheck False, even NnsDefault is not applied.
            If NnsExitCheck = False Then Return
            If Text = "" Then Text = NnsDefault
            ' NnsDefault is put in before the range test, so a default outside the range is
            ' refused too. NnsMinValue and NnsMaxValue are both 0 unless set, so then any number
            ' but 0 is refused. With 0 to 999, "1000" shows NnsMsg and e.Cancel keeps the focus
            ' here.
            If NnsMode = USE_MODE.数字用 AndAlso Text <> "" _
               AndAlso (Not Decimal.TryParse(Text, decValue) OrElse decValue < NnsMinValue OrElse NnsMaxValue < decValue) Then
                MessageBox.Show(NnsMsg, "確認", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                SelectAll()
                e.Cancel = True
            End If
        End Sub
    End Class
End Namespace
