' Test support: loads the fixture data, starts the program as Main does, answers the message boxes
' and dialogs the forms open on this thread (recording what they say), and raises a control's event
' as a user's action does.
Imports System.Reflection
Imports MySql.Data.MySqlClient

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Support

    ''' <summary>
    ''' Makes the program's own account table, then reloads every tests/fixture/*.sql, in name order,
    ''' into the hospital and accounting databases.
    ''' </summary>
    Sub LoadFixture()
        modAcctInterface.ACCTTableCreate()
        Dim dir = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "fixture")
        For Each f In IO.Directory.GetFiles(dir, "*.sql").OrderBy(Function(x) x, StringComparer.Ordinal)
            Call New MySqlScript(pelnodexModCommon.modCommon.myCon, IO.File.ReadAllText(f)).Execute()
        Next
        pelnodexModCommon.modCommon.myCon.ChangeDatabase(pelnodexModCommon.modCommon.WSREC.DBDir)
    End Sub

    ''' <summary>
    ''' Starts the program as its users do (modAcctInterface.Main), hands the main form to body once
    ''' it is up, then presses 종료. Returns the messages shown meanwhile.
    ''' </summary>
    Function RunMain(body As Action(Of frmAcctInterface)) As List(Of String)
        Dim failure As Exception = Nothing
        Dim said As List(Of String) = Nothing
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick,
            Sub()
                Dim f = Application.OpenForms.OfType(Of frmAcctInterface).FirstOrDefault()
                If f Is Nothing OrElse Not f.Visible Then Exit Sub
                t.Stop()
                Try
                    said = Run(Sub() body(f))
                Catch ex As Exception
                    failure = ex
                End Try
                f.btnExit.PerformClick()
            End Sub
        t.Start()
        Dim main = Run(AddressOf modAcctInterface.Main)
        t.Dispose()
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
        Return If(said, main)
    End Function

    ' The message lists of the Runs under way, innermost on top: a box goes to the innermost one,
    ' whichever Run's timer closes it.
    Private ReadOnly Listening As New Stack(Of List(Of String))

    ''' <summary>
    ''' Runs action while a timer closes each message box (its text goes into the list returned)
    ''' and hands any other modal dialog, once, to onDialog.
    ''' </summary>
    Function Run(action As Action, Optional onDialog As Action(Of Form) = Nothing) As List(Of String)
        Dim said As New List(Of String)
        Listening.Push(said)
        Dim seen As New HashSet(Of Form)
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If f.GetType().Name = "MessageBoxForm" Then
                        Listening.Peek().Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                        f.Close()
                    ElseIf f.Modal AndAlso onDialog IsNot Nothing AndAlso seen.Add(f) Then
                        ' Posted, not called: a timer does not tick again inside its own Tick, and
                        ' the message boxes the dialog opens must still be answered.
                        f.BeginInvoke(onDialog, f)
                    End If
                Next
            End Sub
        t.Start()
        Try
            action()
            For i = 1 To 5 : Application.DoEvents() : Threading.Thread.Sleep(20) : Next
        Finally
            t.Stop()
            t.Dispose()
            Listening.Pop()
        End Try
        Return said
    End Function

    ''' <summary>Raises the event of obj as the control itself does when a user acts on it.</summary>
    Sub Raise(obj As Object, eventName As String, ParamArray args() As Object)
        Dim ty = obj.GetType()
        Dim fld As FieldInfo = Nothing
        While fld Is Nothing AndAlso ty IsNot Nothing
            fld = ty.GetField(eventName & "Event", BindingFlags.NonPublic Or BindingFlags.Instance)
            ty = ty.BaseType
        End While
        Dim d = CType(fld.GetValue(obj), [Delegate])
        If d IsNot Nothing Then d.DynamicInvoke(args)
    End Sub

    ''' <summary>Presses a button item as a click does; a disabled one cannot be pressed.</summary>
    Sub Press(b As DevComponents.DotNetBar.ButtonItem)
        Assert.True(b.Enabled, b.Text & " is disabled")
        Raise(b, "Click", b, EventArgs.Empty)
    End Sub

    ''' <summary>Calls a control's protected On… method, as the control does when the user acts on it.</summary>
    Sub Fire(c As Control, name As String, e As EventArgs)
        c.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e})
    End Sub

    ''' <summary>
    ''' Runs press (an 엑셀 button), answering the save prompt with a temporary file; returns the
    ''' prompt's title and the file's rows (cell texts joined by "|").
    ''' </summary>
    Function Export(press As Action, ByRef title As String) As List(Of String)
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".xlsx")
        Dim asked As String = Nothing
        Dim keep = pelnodexModComSpread.modComSpread.AskExcelPath
        pelnodexModComSpread.modComSpread.AskExcelPath = Function(t)
                                                             asked = t
                                                             Return path
                                                         End Function
        Try
            press()
        Finally
            pelnodexModComSpread.modComSpread.AskExcelPath = keep
        End Try
        title = asked
        Dim result As List(Of String)
        Using wb As New ClosedXML.Excel.XLWorkbook(path)
            Dim ws = wb.Worksheet(1)
            Dim cols = ws.Row(1).LastCellUsed().Address.ColumnNumber
            result = Enumerable.Range(1, ws.LastRowUsed().RowNumber()).Select(
                Function(r) String.Join("|", Enumerable.Range(1, cols).Select(Function(c) ws.Cell(r, c).GetString()))).ToList()
        End Using
        IO.File.Delete(path)
        Return result
    End Function

    ''' <summary>Rows of a query on the program's hospital connection.</summary>
    Function Rows(sql As String) As DataRowCollection
        Return pelnodexModCommon.modCommon.My_SELECT(pelnodexModCommon.modCommon.myCon, sql, "").Rows
    End Function

End Module
