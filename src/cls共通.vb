Namespace cls共通
    Public Class mFrmPassWord   'PassWord用(このプログラムは作成のみ)
    End Class

    Public Class mclsTAX        '共通税クラス(このプログラムは作成のみ)
    End Class

    Public Class mClsＪＡＮ管理  'ＪＡＮＣＤ共通クラス(このプログラムは作成のみ)
    End Class
End Namespace

Module mod共通
    ''' <summary>
    ''' The text as an Integer, 0 where it is not one.
    ''' </summary>
    Public Function fncCheck_CInt(ByVal strValue As String) As Integer
        Dim intValue As Integer
        Integer.TryParse(strValue, intValue)
        Return intValue
    End Function
End Module
