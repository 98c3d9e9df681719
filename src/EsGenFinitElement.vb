''' <summary>
''' Turns a plane structure's planes, beams and points into the structure kit's plate, beam and node
''' objects, and meshes groups of faces. GetStructure builds plates through GetBrepPlates and marks
''' each one as born dead. It then gets plane brep data from the shape tool and appends the
''' structure's beams and nodes to that result. Finally it passes the result to the structure data
''' as changed data and redraws. GenFinitElement reads the face mesh size from the kit's dataset,
''' splits the planes into two face groups, and hands both groups to GenerateMesh.
''' </summary>
Class EsWallGlueStructure

    ''' <summary>
    ''' The beams and nodes go into the lists owned by the returned shape list, so they reach
    ''' ChangedData in the same call as the plate data, alongside two newly created empty lists.
    ''' </summary>
    Shared Sub GetStructure(ByVal PlaneStructure As Easy.EasyTool.EsTLPlaneStructure)
        Dim Plates As List(Of Easy.EsPlate) = GetBrepPlates(PlaneStructure)
        For Each Plate As Easy.EsPlate In Plates
            ' The flag is set before the brep data is requested, so the plates handed to the shape
            ' tool already carry it.
            Plate.IsBornDead = True
        Next
        Dim myDList As Easy.EsShapeList = EasyDB.StructureKit.GetWindow.ShapeTool.GetPlaneBrepData(Plates)
        GetBeams(PlaneStructure, myDList.Nodes, myDList.Beams)
        Dim myStructureData As EasyFiniteElement.EasyStructure.EasyStructureData = EasyDB.StructureKit.StructureData
        Dim myDelist As New Easy.EsShapeList
        Dim myeDList As New Easy.EsShapeIDList
        myStructureData.ChangedData(myDList, myDelist, myeDList)
        EasyDB.StructureKit.ReDrawAll()
    End Sub
    ''' <summary>
    ''' Makes one MeshSelectObject call per inner list, in list order, so an empty outer list meshes
    ''' nothing. Fresh parameter and selection objects are made on each pass, so no setting carries
    ''' over between groups.
    ''' </summary>
    Shared Sub GenerateMesh(ByVal MeshSize As Double, ByVal MeshFaces As List(Of List(Of Integer)))
        Dim myGeneratorParameters As Easy.EsGeneratorParameters
        Dim mySelectedObject As Easy.EsSelectedObject
        For Each UseFaces As List(Of Integer) In MeshFaces
            myGeneratorParameters = New Easy.EsGeneratorParameters
            mySelectedObject = New Easy.EsSelectedObject
            mySelectedObject.Faces = UseFaces
            ' Only MaxMeshSize follows the caller. The minimum, grading and quality tolerance are
            ' fixed, and meshing is surface-only Delaunay triangles with auto refinement.
            myGeneratorParameters.MinMeshSize = 0.1
            myGeneratorParameters.MaxMeshSize = MeshSize
            myGeneratorParameters.MeshSizeGrading = 0.1
            myGeneratorParameters.OnlyMeshSurface = True
            myGeneratorParameters.UseDelaunay = True
            myGeneratorParameters.UseQuad = False
            myGeneratorParameters.AutoRefine = True
            myGeneratorParameters.QualityTolerance = 10
            myGeneratorParameters.UseParallelThread = True
            myGeneratorParameters.CheckExistMeshNode = True
            myGeneratorParameters.ReDrawMesh = True
            EasyDB.StructureKit.GetWindow.ShapeTool.MeshSelectObject(mySelectedObject, myGeneratorParameters)
        Next
    End Sub
    ''' <summary>
    ''' Copies E, Mu and Name only; the source material's ID is not copied.
    ''' </summary>
    Shared Function GetMateterial(ByVal Material As Easy.EasyTool.EsTLMaterial) As Easy.Structure.EsMaterial
        GetMateterial = New Easy.Structure.EsMaterial With {
            .E = Material.E,
            .Mu = Material.mu,
            .Name = Material.Name
        }
    End Function
    ''' <summary>
    ''' Appends one face section per plane and keys it by the plane's AreaID, so planes that share
    ''' an AreaID yield sections with the same ID.
    ''' </summary>
    Shared Sub GetPlateParameter(ByVal PlaneStructure As Easy.EasyTool.EsTLPlaneStructure, ByVal BeamSections As List(Of Easy.Structure.EsBeamSection), _
                                 ByVal FaceSections As List(Of Easy.Structure.EsFaceSection))
        Dim myPlateSection As Easy.Structure.EsFaceSection
        For Each myTLPlane As Easy.EasyTool.EsTLPlane In PlaneStructure.Planes
            myPlateSection = New Easy.Structure.EsFaceSection
            myPlateSection.ID = myTLPlane.AreaID
            myPlateSection.Name = myTLPlane.Name
            ' Every section gets the structure's single material ID.
            myPlateSection.MaterialID = PlaneStructure.Material.ID
            myPlateSection.FoundationType = myTLPlane.Foundation.Type
            myPlateSection.k1 = myTLPlane.Foundation.k1
            myPlateSection.k2 = myTLPlane.Foundation.k2
            myPlateSection.k3 = myTLPlane.Foundation.k3
            myPlateSection.x1 = myTLPlane.Foundation.x1
            myPlateSection.y1 = myTLPlane.Foundation.y1
            myPlateSection.z1 = myTLPlane.Foundation.z1
            myPlateSection.x2 = myTLPlane.Foundation.x2
            myPlateSection.y2 = myTLPlane.Foundation.y2
            myPlateSection.z2 = myTLPlane.Foundation.z2
            myPlateSection.x3 = myTLPlane.Foundation.x3
            myPlateSection.y3 = myTLPlane.Foundation.y3
            myPlateSection.z3 = myTLPlane.Foundation.z3
            ' Both thicknesses are the mean of H1 and H2; for example, H1 0.3 and H2 0.5 give 0.4
            ' for h1 and h2.
            myPlateSection.h1 = (myTLPlane.H1 + myTLPlane.H2) * 0.5
            myPlateSection.h2 = (myTLPlane.H1 + myTLPlane.H2) * 0.5
            FaceSections.Add(myPlateSection)
        Next
    End Sub
    ''' <summary>
    ''' Appends to caller-owned lists instead of replacing them, so in GetStructure these beams and
    ''' nodes join whatever the shape tool already put there.
    ''' </summary>
    Shared Sub GetBeams(ByVal PlaneStructure As Easy.EasyTool.EsTLPlaneStructure, ByVal Nodes As List(Of Easy.EsNode), _
                                 ByVal Beams As List(Of Easy.Structure.EsBeam))
        Dim myBeam As Easy.Structure.EsBeam
        For Each TLBeam As Easy.EasyTool.EsTLBeam In PlaneStructure.Beams
            myBeam = New Easy.Structure.EsBeam

            myBeam.ID = TLBeam.ID
            ' Structure type 1 and section ID 100 are fixed for every beam, whatever the input.
            myBeam.StructureType = 1
            myBeam.GroupID = TLBeam.GroupID
            ' For example, group 3 gives the tag "梁3".
            myBeam.Tag = "梁" & CStr(TLBeam.GroupID)
            myBeam.SectionID = 100
            ' The end references are point IDs, which match the node IDs added in the loop below.
            myBeam.N1 = TLBeam.P1.ID
            myBeam.N2 = TLBeam.P2.ID
            Beams.Add(myBeam)
        Next
        For Each TLPoint As Easy.EasyTool.EsTLPoint In PlaneStructure.Nodes
            Dim mynode As New Easy.EsNode
            mynode.ID = TLPoint.ID
            mynode.x = TLPoint.x
            mynode.y = TLPoint.y
            mynode.z = TLPoint.z
            Nodes.Add(mynode)
        Next
    End Sub

    ''' <summary>
    ''' Builds one plate per plane and copies its local axis component by component. Each plane
    ''' bound becomes a plate bound, and each edge ID in it is looked up through GetBoundLine for
    ''' its support, release and end points.
    ''' </summary>
    Shared Function GetBrepPlates(ByVal PlaneStructure As Easy.EasyTool.EsTLPlaneStructure) As List(Of Easy.EsPlate)

        GetBrepPlates = New List(Of Easy.EsPlate)
        For Each TLPlane As Easy.EasyTool.EsTLPlane In PlaneStructure.Planes
            Dim myPlate As New Easy.EsPlate
            myPlate.Tag = TLPlane.Tag
            GetBrepPlates.Add(myPlate)
            myPlate.IsShapeVisible = TLPlane.IsShapeVisible
            myPlate.Plane.x0 = TLPlane.Axis.BasePoint.x
            myPlate.Plane.y0 = TLPlane.Axis.BasePoint.y
            myPlate.Plane.z0 = TLPlane.Axis.BasePoint.z
            myPlate.Plane.Vx.Vx = TLPlane.Axis.Vx.Vx
            myPlate.Plane.Vx.Vy = TLPlane.Axis.Vx.Vy
            myPlate.Plane.Vx.Vz = TLPlane.Axis.Vx.Vz
            myPlate.Plane.Vy.Vx = TLPlane.Axis.Vy.Vx
            myPlate.Plane.Vy.Vy = TLPlane.Axis.Vy.Vy
            myPlate.Plane.Vy.Vz = TLPlane.Axis.Vy.Vz
            myPlate.Plane.Vz.Vx = TLPlane.Axis.Vz.Vx
            myPlate.Plane.Vz.Vy = TLPlane.Axis.Vz.Vy
            myPlate.Plane.Vz.Vz = TLPlane.Axis.Vz.Vz
            myPlate.ID = TLPlane.ID
            myPlate.BornStep = TLPlane.BornStep
            ' GroupID takes the plane type, while SectionID takes the AreaID, which is the same
            ' key GetPlateParameter uses for face section IDs.
            myPlate.GroupID = TLPlane.PlaneType
            myPlate.SectionID = TLPlane.AreaID
            For i As Integer = 0 To TLPlane.PlaneBounds.Count - 1
                Dim mybound As New Easy.EsPlaneBound
                myPlate.Bounds.Add(mybound)
                Dim myTLbound As Easy.EasyTool.EsTLPlaneBound = TLPlane.PlaneBounds(i)
                ' Bounds and BoundDirections are read with the same index, so BoundDirections
                ' needs at least as many entries as Bounds.
                For j As Integer = 0 To myTLbound.Bounds.Count - 1
                    Dim myedge As New Easy.EsLineEdge
                    myedge.ID = myTLbound.Bounds(j)
                    ' Only a direction of exactly 1 is forward; any other value, such as 0 or -1,
                    ' becomes reversed.
                    myedge.Orientation = If(myTLbound.BoundDirections(j) = 1, Easy.EsOrientations.Forward, Easy.EsOrientations.Reversed)
                    Dim myTLBoundLine As Easy.EasyTool.EsTLPlaneBoundLine = PlaneStructure.GetBoundLine(myTLbound.Bounds(j))
                    myedge.SupportID = myTLBoundLine.SupportID
                    myedge.ReleaseID = myTLBoundLine.ReleaseID
                    myedge.Edge.x1 = myTLBoundLine.P1.x
                    myedge.Edge.y1 = myTLBoundLine.P1.y
                    myedge.Edge.z1 = myTLBoundLine.P1.z
                    myedge.Edge.x2 = myTLBoundLine.P2.x
                    myedge.Edge.y2 = myTLBoundLine.P2.y
                    myedge.Edge.z2 = myTLBoundLine.P2.z
                    mybound.Edges.Add(myedge)
                Next
            Next
        Next
    End Function
End Class
Public Class GenFinitElement
    Private PileUpNodes As New List(Of Easy.EsNode)
    Private mydataset As DataSet
    Sub New()
        mydataset = EasyDB.StructureKit.GetData()
    End Sub
    Sub Clear()

    End Sub

    Public Sub CreateElement(ByVal PlaneStructure As Easy.EasyTool.EsTLPlaneStructure)
        CreatePlaneElement(PlaneStructure)
    End Sub
    Public Sub CreatePlaneElement(ByVal PlaneStructure As Easy.EasyTool.EsTLPlaneStructure)
        ' Reads the first row of WallAnalyseParameter, so an empty table throws here, and the cell
        ' is converted to Double implicitly.
        Dim FaceMeshSize As Double = mydataset.Tables("WallAnalyseParameter").Rows(0)("FaceMeshSize")
        Dim FoundationFaces As New List(Of Integer)
        Dim StruFaces As New List(Of Integer)
        Dim Faces As New List(Of List(Of Integer))
        ' The foundation group is meshed before the structural group because GenerateMesh walks
        ' the outer list in order. An empty group still leads to a mesh call with no faces.
        Faces.Add(FoundationFaces)
        Faces.Add(StruFaces)
        For Each TLPlane As Easy.EasyTool.EsTLPlane In PlaneStructure.Planes
            ' AreaID 5 through 10 inclusive go to the foundation group; for example, 4 and 11 both
            ' fall to the structural group.
            If TLPlane.AreaID > 4 And TLPlane.AreaID < 11 Then
                FoundationFaces.Add(TLPlane.ID)
            Else
                StruFaces.Add(TLPlane.ID)
            End If
        Next
        EsWallGlueStructure.GenerateMesh(FaceMeshSize, Faces)


    End Sub

End Class
