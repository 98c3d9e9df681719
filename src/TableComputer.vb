' Helpers that query tables of the DataSet returned by EasyDB.StructureKit.GetData(), fetched anew
' on each access: the maximum or minimum of a column over all rows or over rows matching a filter,
' with 0 when nothing matches, and reading one field of a row by id.
Option Strict On
Module TableComputer
    ''' <summary>
    ''' 计算表中某指定字段最大值
    ''' </summary>
    ''' <param name="TABLENAME">表名称(string)</param>
    ''' <param name="FILED">字段名称(string)</param>
    ''' <param name="VMAX">返回字段最大值(ref double)</param>
    ''' <param name="CONDITION">条件 i.e."mc='123'></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function MAX_TABLE_CONDITION(ByVal TABLENAME As String, ByVal FILED As String, ByRef VMAX As Double, ByRef CONDITION As String) As Integer


        ' Compute over no rows returns DBNull, which CDbl cannot convert, so an empty match is
        ' checked first and reported as 0. FILED is spliced into the expression, e.g. "Depth"
        ' gives "Max(Depth)".
        If EasyDB.StructureKit.GetData().Tables(TABLENAME).Select(CONDITION).Length = 0 Then
            VMAX = 0
        Else
            VMAX = CDbl(EasyDB.StructureKit.GetData().Tables(TABLENAME).Compute("Max(" & FILED & ")", CONDITION))
        End If

        ' CInt rounds half to even: 2.5 returns 2 and 3.5 returns 4, while VMAX keeps the exact
        ' value.
        Return CInt(VMAX)
    End Function

    Public Function MIN_TABLE_CONDITION(ByVal TABLENAME As String, ByVal FILED As String, ByRef VMIN As Double, ByVal CONDITION As String) As Integer

        If EasyDB.StructureKit.GetData().Tables(TABLENAME).Select(CONDITION).Length = 0 Then
            VMIN = 0
        Else
            VMIN = CDbl(EasyDB.StructureKit.GetData().Tables(TABLENAME).Compute("Min(" & FILED & ")", CONDITION))
        End If

        Return CInt(VMIN)
    End Function

    Public Function MAX_TABLE(ByVal TABLENAME As String, ByVal FILED As String, ByRef VMAX As Double) As Integer

        ' An empty filter string in Compute covers all rows.
        If EasyDB.StructureKit.GetData().Tables(TABLENAME).Rows.Count = 0 Then
            VMAX = 0
        Else
            VMAX = CDbl(EasyDB.StructureKit.GetData().Tables(TABLENAME).Compute("Max(" & FILED & ")", ""))
        End If
        Return CInt(VMAX)
    End Function

    Public Function MIN_TABLE(ByVal TABLENAME As String, ByVal FILED As String, ByRef VMIN As Double) As Integer

        If EasyDB.StructureKit.GetData().Tables(TABLENAME).Rows.Count = 0 Then
            VMIN = 0
        Else
            VMIN = CDbl(EasyDB.StructureKit.GetData().Tables(TABLENAME).Compute("Min(" & FILED & ")", ""))
        End If

        Return CInt(VMIN)
    End Function

    ''' <summary>
    ''' 从表中寻找指定的行填充
    ''' </summary>
    ''' <param name="TABLENAME">表名称 参数类型 Sting</param>
    ''' <param name="ID">查找行ID 参数类型 Integer</param>
    ''' <param name="FILED">返回字段名称 参数类型 String</param>
    ''' <param name="VALUE">返回表中值 参数类型 Double</param>
    ''' <remarks></remarks>
    Public Sub FIND_A_ROW(ByVal TABLENAME As String, ByVal ID As Integer, ByVal FILED As String, ByRef VALUE As Double)


        Dim DREach As DataRow
        Dim DROWS() As DataRow
        Dim I As Integer

        If ID <> 0 Then
            ' Builds a filter such as "id=5"; with several matches VALUE ends as the last one's
            ' field, and with none it keeps the caller's value.
            DROWS = EasyDB.StructureKit.GetData().Tables(TABLENAME).Select("id=" & ID)
            For I = 0 To DROWS.Length - 1
                DREach = DROWS(I)
                VALUE = CDbl(DREach.Item(FILED))
            Next

        Else
            ' An ID of 0 reads every row, leaving VALUE as the last row's field, or unchanged for
            ' an empty table.
            For Each DREach In EasyDB.StructureKit.GetData().Tables(TABLENAME).Rows

                VALUE = CDbl(DREach.Item(FILED))
            Next
        End If

    End Sub


End Module
