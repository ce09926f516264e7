Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program's globals as Sub Main does, and answers the dialogs that a test opens.
''' </summary>
Friend Module modTest

    ''' <summary>
    ''' fncStartMain and fncInitDB on the settings beside the tests, and the lists that the dialog binds.
    ''' </summary>
    Friend Sub subStart()
        If gobjCommDB IsNot Nothing Then gobjCommDB.mcnnMate.Close()
        gobjCommDB = New clsCommDB.mclsCommDB
        Assert.True(fncStartMain())
        Assert.Equal("", fncInitDB())
        subMF_Index_Get_Label()
        subMF_Index_Get_Maker()
        subMF_Index_Get_その他名(gdtb季節, C_SNAME_季節)
    End Sub

    ''' <summary>
    ''' Runs body and hands each form that it shows, message boxes included, to the next answer, on
    ''' the second timer tick after the form appears. The answer runs outside the tick, so that the
    ''' timer goes on for the message boxes it opens; a form shown again after its answer is a new
    ''' showing. Forms still open after 20 s are closed, so a
    ''' broken test fails instead of hanging.
    ''' </summary>
    Friend Sub subAnswer(ByVal body As Action, ByVal ParamArray answers() As Action(Of Form))
        Dim queue As New Queue(Of Action(Of Form))(answers)
        Dim seen As New Dictionary(Of Form, Integer)
        Dim watch As Diagnostics.Stopwatch = Diagnostics.Stopwatch.StartNew()
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick,
            Sub()
                Dim open As List(Of Form) = Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible).ToList()
                If watch.Elapsed.TotalSeconds > 20 Then
                    open.ForEach(Sub(f) f.Close())
                    Return
                End If
                For Each f As Form In seen.Keys.Except(open).ToList()
                    seen.Remove(f)
                Next
                For Each f As Form In open
                    seen(f) = If(seen.ContainsKey(f), seen(f), 0) + 1
                Next
                Dim frmTop As Form = seen.Keys.OrderBy(Function(f) seen(f)).FirstOrDefault()
                If frmTop IsNot Nothing AndAlso seen(frmTop) = 2 AndAlso queue.Count > 0 Then
                    Dim answer As Action(Of Form) = queue.Dequeue()
                    frmTop.BeginInvoke(Sub()
                                           answer(frmTop)
                                           seen.Remove(frmTop)
                                       End Sub)
                End If
            End Sub
        tmr.Start()
        Try
            body()
        Finally
            tmr.Dispose()
        End Try
        Assert.Empty(queue)
    End Sub

    ''' <summary>
    ''' The text of a message box: Mono's MessageBoxForm keeps it in msgbox_text.
    ''' </summary>
    Friend Function fncMessage(ByVal frm As Form) As String
        Return CStr(frm.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm))
    End Function

    ''' <summary>
    ''' Raises a control's event as the keyboard or a focus change does, through its protected On* method.
    ''' </summary>
    Friend Sub subRaise(ByVal ctrl As Control, ByVal strOn As String, ByVal e As EventArgs)
        GetType(Control).GetMethod(strOn, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctrl, {e})
    End Sub

    ''' <summary>
    ''' Types strValue into a box and leaves it, as a user does: Validating, then Validated.
    ''' </summary>
    Friend Sub subType(ByVal txt As TextBox, ByVal strValue As String)
        Dim e As New ComponentModel.CancelEventArgs
        txt.Text = strValue
        subRaise(txt, "OnValidating", e)
        If Not e.Cancel Then subRaise(txt, "OnValidated", EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Fills every box of department 10's dialog with a code that passes.
    ''' </summary>
    Friend Sub subFill(ByVal f As frm品番情報)
        subType(f.txtMaker, "2")
        subType(f.txt季節, "1")
        subType(f.txt買取委託, "1")
        subType(f.txt詳細1, "1")
        subType(f.txt詳細2, "2")
        subType(f.txt品番区分, "3")
        subType(f.txtタグ種別, "2")
    End Sub

    ''' <summary>
    ''' Opens frm品番情報 on row intRow of department strBumon, as Sub Main does, with the answers given.
    ''' </summary>
    Friend Function fncShow品番情報(ByVal intRow As Integer, ByVal strBumon As String, ByVal ParamArray answers() As Action(Of Form)) As DialogResult
        Dim rtn As DialogResult
        gintIndex = intRow
        gblnNewRow = True
        Using frm As New frm品番情報
            frm.lblITEM.Text = strBumon
            subAnswer(Sub() rtn = frm.ShowDialog(), answers)
        End Using
        Return rtn
    End Function
End Module
