''' <summary>
''' 升级信息文件
''' </summary>
''' <remarks></remarks>
Public Class UpData
    '用于设置新的数据库文件格式
    Public Const BB As String = "1001"

    ''' <summary>
    ''' Runs no statements; the body holds only an error handler and a label.
    ''' </summary>
    Public Shared Sub updata()
        On Error Resume Next
100:
    End Sub
End Class
