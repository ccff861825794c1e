Namespace pelnodexModCommon

    ''' <summary>The base list: named values by group and code, in table baselist (bl_group, bl_code, bl_myung).</summary>
    Public Class clsBaseList

        ''' <summary>The rows of group (only code, when given) with the named columns; never Nothing.</summary>
        Public Shared Function Get_DataTable(group As String, Optional code As String = Nothing, Optional columns As String() = Nothing) As DataTable
            Dim cols As String = "bl_code, bl_myung"
            If columns IsNot Nothing AndAlso columns.Length > 0 Then
                cols = String.Join(", ", columns.Select(Function(c) "`" & Strings.Replace(c, "`", "``") & "`"))
            End If
            Dim sql = "SELECT " & cols & " FROM baselist WHERE bl_group = @p0"
            If code Is Nothing Then Return Query(myCon, sql & " ORDER BY bl_code", "", group)
            Return Query(myCon, sql & " AND bl_code = @p1", "", group, code)
        End Function

        ''' <summary>Sets the value of code in group, adding the row when it is missing.</summary>
        Public Shared Sub Replace(group As String, code As String, myung As String)
            Execute(myCon, "REPLACE INTO baselist (bl_group, bl_code, bl_myung) VALUES (@p0, @p1, @p2)", "", group, code, myung & "")
        End Sub

    End Class

    Public Class BaseListData
        Public Class InnoDB사용
            ''' <summary>Whether the yearly tables are made as InnoDB (base list InnoDB사용 / InnoDB사용여부 = Y).</summary>
            Public Shared ReadOnly Property InnoDB사용여부 As Boolean
                Get
                    Dim t = clsBaseList.Get_DataTable("InnoDB사용", "InnoDB사용여부")
                    Return t.Rows.Count > 0 AndAlso UCase(Trim(t.Rows(0)("bl_myung") & "")) = "Y"
                End Get
            End Property
        End Class
    End Class

End Namespace

Namespace pelnodexVarSetup
    Public Class clsVarSetup
        ''' <summary>The signed-in user.</summary>
        Public Structure userRecord
            Public UserID As String
        End Structure
    End Class
End Namespace
