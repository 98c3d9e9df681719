<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class ProjectTablesTests
    ''' <summary>
    ''' Lists the DesignLoad IDs; the test only checks whether each ID is present, so their order
    ''' does not matter.
    ''' </summary>
    Private Shared Function LoadIDs(ds As DataSet) As List(Of Integer)
        Return ds.Tables("DesignLoad").Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("ID"))).ToList()
    End Function

    <Fact>
    Public Sub CreateNewBuildsTablesAndCreateLoadsFollowsCheckedWaterLevels()
        EasyDB.CreateNew()
        Dim ds As DataSet = EasyDB.StructureKit.GetData()
        For Each name In {"WallCommon", "BucketParameter", "WaterLevel", "SoilParameter", "DesignLoad", "DesignLoadCombinationList", "SteelBarSet", "PlaneForceResultLocation"}
            Assert.True(ds.Tables.Contains(name), name)
        Next
        ' The default project checks water level 2 with waves.
        Dim ids = LoadIDs(ds)
        Assert.Contains(0, ids)
        Assert.Contains(101, ids)
        Assert.Contains(2, ids)
        Assert.Contains(62, ids)
        Assert.DoesNotContain(1, ids)

        ' Checks only water level 1, without waves. With seismic loads switched on, CreateLoads
        ' must produce IDs 1, 11 and 21 and drop the default's 2 and 61.
        For Each row As DataRow In ds.Tables("WaterLevel").Rows
            row("CheckWater") = (CInt(row("ID")) = 1)
            row("CheckWave") = False
        Next
        ds.Tables("WallCommon").Rows(0)("WithSeismic") = True
        EasyDB.CreateLoads()
        ids = LoadIDs(ds)
        Assert.Contains(1, ids)
        Assert.Contains(11, ids)
        Assert.Contains(21, ids)
        Assert.DoesNotContain(2, ids)
        Assert.DoesNotContain(61, ids)

        ' Switching seismic loads off again makes 21 disappear, so CreateLoads removes rows it no
        ' longer needs instead of only adding new ones.
        ds.Tables("WallCommon").Rows(0)("WithSeismic") = False
        EasyDB.CreateLoads()
        Assert.DoesNotContain(21, LoadIDs(ds))
    End Sub
End Class
