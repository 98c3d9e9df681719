' Turns DataSet tables into soil data: each SoilParameter row becomes an EsTLSoil keyed by ID or
' by Name, and GetSoilLayerMesh parses each SoilLayerParameter row's Layers text into a soil
' column at (x, y) with named layers carrying a z value, then passes the columns and the count of
' distinct material names to EsTLSoilGeometryKit.GenSoilLayersDEM.
Option Compare Text
Option Explicit On
Imports Easy
Imports Easy.EasyWord
Imports System.Data.OleDb
Imports Easy.EsTool

Partial Public Class EasyDB
    Public Shared Function GetIDAndSoilParameters(ByVal mydataset As DataSet) As Dictionary(Of Integer, Easy.EasyTool.EsTLSoil)
        Dim dict As New Dictionary(Of Integer, EasyTool.EsTLSoil)
        ' Every row becomes one entry; a second row with the same ID makes Dictionary.Add throw
        ' ArgumentException, so IDs must be unique.
        For Each dbrow As DataRow In mydataset.Tables("SoilParameter").Rows
            Dim soil As New Easy.EasyTool.EsTLSoil
            soil.ID = dbrow("ID")
            soil.Name = dbrow("Name")
            soil.OverWaterWeight = dbrow("OverWaterWeight")
            soil.UnderWaterWeight = dbrow("UnderWaterWeight")
            soil.OverWaterPhi = dbrow("OverWaterPhi")
            soil.OverWaterC = dbrow("OverWaterC")
            soil.UnderWaterPhi = dbrow("UnderWaterPhi")
            soil.UnderWaterC = dbrow("UnderWaterC")
            soil.SideResistance = dbrow("SideResistance")
            soil.EndResistance = dbrow("EndResistance")
            soil.fak = dbrow("fak")
            soil.M = dbrow("m")
            soil.Es = dbrow("es")
            dict.Add(soil.ID, soil)
        Next
        GetIDAndSoilParameters = dict
    End Function

    Public Shared Function GetSoilParameters(ByVal mydataset As DataSet) As Dictionary(Of String, Easy.EasyTool.EsTLSoil)
        Dim dict As New Dictionary(Of String, EasyTool.EsTLSoil)
        For Each dbrow As DataRow In mydataset.Tables("SoilParameter").Rows
            Dim soil As New Easy.EasyTool.EsTLSoil
            soil.ID = dbrow("ID")
            soil.Name = dbrow("Name")
            soil.OverWaterWeight = dbrow("OverWaterWeight")
            soil.UnderWaterWeight = dbrow("UnderWaterWeight")
            soil.OverWaterPhi = dbrow("OverWaterPhi")
            soil.OverWaterC = dbrow("OverWaterC")
            soil.UnderWaterPhi = dbrow("UnderWaterPhi")
            soil.UnderWaterC = dbrow("UnderWaterC")
            soil.SideResistance = dbrow("SideResistance")
            soil.EndResistance = dbrow("EndResistance")
            soil.fak = dbrow("fak")
            soil.M = dbrow("m")
            soil.Es = dbrow("es")
            ' Keys use the dictionary's default case-sensitive comparer, not Option Compare Text,
            ' so "Clay" and "clay" are separate entries while an exact repeat of a name throws
            ' ArgumentException.
            dict.Add(soil.Name, soil)
        Next
        GetSoilParameters = dict

    End Function

    Public Shared Function GetSoilLayerMesh(ByVal mydataset As DataSet, ByVal Parameter As Easy.EasyTool.EsTLSoilDEMParameter) As List(Of Easy.EasyTool.EsTLLayerMesh)
        '首先读取斗仓深度，以它为底线
        Dim BucketDEM As Double = mydataset.Tables("BucketParameter").Rows(0)("DownBucketL")
        Dim dbrow As DataRow
        Dim SoilColumns As New List(Of Easy.EasyTool.EsTLSoilColumn)
        Dim MATERIALS As New List(Of String)
        For Each dbrow In mydataset.Tables("SoilLayerParameter").Rows
            '迭代其每行，如果含有，则增加
            Dim ss() As String = Strings.Split(dbrow("Layers").replace("；", ";").replace("，", ","), ";")

            ' Strings.Split returns at least one element, so every row adds a column; an empty
            ' Layers text yields a column with no layers.
            If ss.Length > 0 Then
                '下面增加一个柱
                Dim sCol As New Easy.EasyTool.EsTLSoilColumn
                SoilColumns.Add(sCol)
                sCol.Location.x = dbrow("x")
                sCol.Location.y = dbrow("y")
                '开始增加其层
                For Each s As String In ss
                    Dim sls() As String = Strings.Split(s, ",")
                    ' Pieces not of the form name,value are skipped, such as the empty piece after
                    ' a trailing ";". Val reads the leading number, so "10m" gives 10 and "abc"
                    ' gives 0.
                    If sls.Length = 2 Then
                        Dim sclayer As New Easy.EasyTool.EsTLSoilColumnLayer
                        sclayer.Material.Name = sls(0)
                        sclayer.z = Val(sls(1))
                        sCol.Layers.Add(sclayer)
                        '下面判断其是不是新的材料
                        Dim bFound As Boolean = False
                        ' Under Option Compare Text this match ignores case, so Clay, Sand and
                        ' clay count as two materials.
                        For Each ma As String In MATERIALS
                            If sclayer.Material.Name = ma Then
                                bFound = True
                                Exit For
                            End If
                        Next
                        If bFound = False Then
                            MATERIALS.Add(sclayer.Material.Name)
                        End If

                    End If
                Next
            End If
        Next
        Return EasyTool.EsTLSoilGeometryKit.GenSoilLayersDEM(SoilColumns, MATERIALS.Count, Parameter)
    End Function

End Class
