' Test support: loads the fixture data, answers the message boxes and dialogs the forms open
' on this thread (recording what they say), and raises a control's event as a user's action does.
Imports System.Reflection
Imports MySql.Data.MySqlClient

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Support

    ''' <summary>Reloads tests/fixture.sql into the hospital and accounting databases.</summary>
    Sub LoadFixture()
        Dim sql = IO.File.ReadAllText(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(Support).Assembly.Location), "fixture.sql"))
        Dim script As New MySqlScript(pelnodexModCommon.modCommon.myCon, sql)
        script.Execute()
        pelnodexModCommon.modCommon.myCon.ChangeDatabase(pelnodexModCommon.modCommon.WSREC.DBDir)
    End Sub

    ''' <summary>
    ''' Runs action while a timer closes each message box (its text goes into the list returned)
    ''' and hands any other modal dialog, once, to onDialog.
    ''' </summary>
    Function Run(action As Action, Optional onDialog As Action(Of Form) = Nothing) As List(Of String)
        Dim said As New List(Of String)
        Dim seen As New HashSet(Of Form)
        Dim busy = False
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick,
            Sub()
                If busy Then Exit Sub
                busy = True
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If f.GetType().Name = "MessageBoxForm" Then
                        said.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                        f.Close()
                    ElseIf f.Modal AndAlso onDialog IsNot Nothing AndAlso seen.Add(f) Then
                        busy = False
                        onDialog(f)
                    End If
                Next
                busy = False
            End Sub
        t.Start()
        Try
            action()
            For i = 1 To 5 : Application.DoEvents() : Threading.Thread.Sleep(20) : Next
        Finally
            t.Stop()
            t.Dispose()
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

    ''' <summary>Rows of a query on the program's hospital connection.</summary>
    Function Rows(sql As String) As DataRowCollection
        Return pelnodexModCommon.modCommon.My_SELECT(pelnodexModCommon.modCommon.myCon, sql, "").Rows
    End Function

End Module
