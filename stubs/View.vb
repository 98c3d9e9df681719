' Stand-in (kind B, plain stand-in for the 3D view, its window and the mesher): a control placed in the panel it is
' given that keeps what it is handed and does not paint; the mesher writes one Node row per plate vertex and one Face
' row per plate handed in.
Imports System.Globalization

Namespace Easy.View

    ''' <summary>View settings of a window; WindowEndSelect reports a click on the view while selecting.</summary>
    Public Class EsViewSet
        Public Shared Event WindowEndSelect(WindowID As Integer, ByRef SelectedObject As Easy.EsSelectedObject)
        Private ReadOnly Window As EsViewWindow
        Public Property ColorScaleOn As Boolean
        Public Property GridOn As Boolean
        Public Property CurrentStep As Integer = 1
        Public Property ViewSwitch As Easy.EsViewSwitch = New Easy.EsViewSwitch
        Public Property ViewScale As Easy.EsViewScale = New Easy.EsViewScale
        Public Property ViewLabel As EsViewLabel
        Public Property SelectFilter As Easy.EsSelecteFilter
        ''' <summary>The mouse mode: "Select", "Pan", "RectZoom" or "Rotate".</summary>
        Public Property Mode As String = ""
        Public Property WorkPlaneOrigin As Double() = {0, 0, 0}
        Public Property WorkPlaneAxes As Easy.EsVector() = {}

        Friend Sub New(w As EsViewWindow)
            Window = w
        End Sub
        Public Sub SetSelectFilter(WindowID As Integer, Filter As Easy.EsSelecteFilter)
            SelectFilter = Filter
        End Sub
        Public Sub BeginSelectObject(WindowID As Integer)
            Mode = "Select"
        End Sub
        Public Sub BeginPanView(WindowID As Integer)
            Mode = "Pan"
        End Sub
        Public Sub BeginRectZoomView(WindowID As Integer)
            Mode = "RectZoom"
        End Sub
        Public Sub BeginRotateView(WindowID As Integer)
            Mode = "Rotate"
        End Sub
        Public Sub SetWorkPlane(WindowID As Integer, x0 As Double, y0 As Double, z0 As Double, Vx As Easy.EsVector, Vy As Easy.EsVector, Vz As Easy.EsVector)
            WorkPlaneOrigin = {x0, y0, z0}
            WorkPlaneAxes = {Vx, Vy, Vz}
        End Sub
        Public Sub ReDraw()
            Window.Invalidate()
        End Sub
        Friend Shared Sub EndSelect(WindowID As Integer, SelectedObject As Easy.EsSelectedObject)
            RaiseEvent WindowEndSelect(WindowID, SelectedObject)
        End Sub
    End Class

    ''' <summary>The view window: a control that holds the shapes, the selection and the view settings.</summary>
    Public Class EsViewWindow
        Inherits Control
        Public ReadOnly Property WindowID As Integer
        Public ReadOnly Property ViewSet As EsViewSet
        Public ReadOnly Property Shapes As New EsViewShapes(Me)
        Public ReadOnly Property Parameters As New EsViewParameters
        Public ReadOnly Property ShapeTool As EsViewShapeTool
        Public ReadOnly Property SelectShape As New EsViewSelectShape(Me)
        ''' <summary>The current selection (SelectShape.SelectObject sets it, UnSelectAllObject empties it).</summary>
        Public Property Selection As New Easy.EsSelectedObject
        ''' <summary>The colour and font settings last applied (column name to value).</summary>
        Public ReadOnly Property Settings As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

        Public Sub New(Data As DataSet, ID As Integer)
            WindowID = ID
            ViewSet = New EsViewSet(Me)
            ShapeTool = New EsViewShapeTool(Data)
            Dock = DockStyle.Fill
            BackColor = Color.White
        End Sub
        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            If ViewSet.Mode = "Select" Then EsViewSet.EndSelect(WindowID, Selection)
        End Sub
    End Class

    ''' <summary>The design shapes handed to the view, keyed by ID.</summary>
    Public Class EsViewShapes
        Private ReadOnly Window As EsViewWindow
        Public ReadOnly Property Items As New Dictionary(Of Integer, Easy.EsShape)
        ''' <summary>True after HideAllUnSelectedObject, until ShowAll.</summary>
        Public Property OnlySelectedVisible As Boolean

        Friend Sub New(w As EsViewWindow)
            Window = w
        End Sub
        Public Sub AddNew(Shape As Easy.EsShape)
            Items(Shape.ID) = Shape
            Window.Invalidate()
        End Sub
        Public Sub DeleteShape(ID As Integer)
            Items.Remove(ID)
            Window.Invalidate()
        End Sub
        Public Sub DeleteAllShape()
            Items.Clear()
            Window.Invalidate()
        End Sub
        Public Sub ShowAll()
            OnlySelectedVisible = False
            Window.Invalidate()
        End Sub
        Public Sub UnSelectAllObject()
            Window.Selection = New Easy.EsSelectedObject
        End Sub
        Public Sub HideAllUnSelectedObject()
            OnlySelectedVisible = True
            Window.Invalidate()
        End Sub
    End Class

    ''' <summary>Section shapes of the view; the stand-in holds none.</summary>
    Public Class EsViewParameters
        Public Sub DeleteAllBeamSectionShape()
        End Sub
    End Class

    Public Class EsViewSelectShape
        Private ReadOnly Window As EsViewWindow
        Friend Sub New(w As EsViewWindow)
            Window = w
        End Sub
        Public Sub SelectObject(SelectedObject As Easy.EsSelectedObject, Mode As Integer)
            Window.Selection = SelectedObject
            Window.Invalidate()
        End Sub
    End Class

    ''' <summary>The mesher stand-in: keeps the plates handed to GetPlaneBrepData and writes one node per plate vertex
    ''' and one Face row (ID = plate ID) per plate meshed.</summary>
    Public Class EsViewShapeTool
        Private ReadOnly Data As DataSet
        Public ReadOnly Property Plates As New Dictionary(Of Integer, Easy.EsPlate)

        Friend Sub New(ds As DataSet)
            Data = ds
        End Sub
        Public Function GetPlaneBrepData(PlateList As List(Of Easy.EsPlate)) As Easy.EsShapeList
            Plates.Clear()
            For Each p In PlateList
                Plates(p.ID) = p
            Next
            Return New Easy.EsShapeList
        End Function
        Public Sub MeshSelectObject(SelectedObject As Easy.EsSelectedObject, Parameters As Easy.EsGeneratorParameters)
            Dim Nodes = Data.Tables("Node"), Faces = Data.Tables("Face")
            Dim Known As New Dictionary(Of String, Integer)
            Dim NextID As Integer = 1
            For Each r As DataRow In Nodes.Rows
                Dim k = PositionKey(r("x"), r("y"), r("z"))
                If Not Known.ContainsKey(k) Then Known(k) = r("ID")
                NextID = Math.Max(NextID, CInt(r("ID")) + 1)
            Next
            For Each FaceID In SelectedObject.Faces
                Dim Plate As Easy.EsPlate = Nothing
                If Not Plates.TryGetValue(FaceID, Plate) Then Continue For
                For Each r In Faces.Select("ID=" & FaceID)
                    Faces.Rows.Remove(r)
                Next
                Dim IDs As New List(Of Integer)
                For Each Bound In Plate.Bounds
                    For Each LineEdge In Bound.Edges
                        Dim fw = LineEdge.Orientation = Easy.EsOrientations.Forward
                        Dim x = If(fw, LineEdge.Edge.x1, LineEdge.Edge.x2), y = If(fw, LineEdge.Edge.y1, LineEdge.Edge.y2), z = If(fw, LineEdge.Edge.z1, LineEdge.Edge.z2)
                        Dim k = PositionKey(x, y, z), NodeID As Integer
                        If Not (Parameters.CheckExistMeshNode AndAlso Known.TryGetValue(k, NodeID)) Then
                            NodeID = NextID
                            NextID += 1
                            Nodes.Rows.Add(NodeID, x, y, z)
                            Known(k) = NodeID
                        End If
                        IDs.Add(NodeID)
                    Next
                Next
                Faces.Rows.Add(Plate.ID, Plate.GroupID, Plate.SectionID, Plate.BornStep, String.Join(",", IDs))
            Next
        End Sub
        Private Shared Function PositionKey(x As Double, y As Double, z As Double) As String
            Return String.Join(",", {x, y, z}.Select(Function(v) (Math.Round(v, 6) + 0.0).ToString(CultureInfo.InvariantCulture)))
        End Function
    End Class

    ''' <summary>The labels that show the current load or combination over the view.</summary>
    Public Class EsViewLabel
        Public Property WindowID As Integer
        Public Property Labels As New List(Of Label)
        Public Sub ShowLabel()
            For Each l In Labels
                l.Visible = True
            Next
        End Sub
        Public Sub HideLabel()
            For Each l In Labels
                l.Visible = False
            Next
        End Sub
    End Class

    ''' <summary>Which load, combination or envelope the view shows results for.</summary>
    Public Class EsStructureLoadAndResult
        Private ReadOnly Data As DataSet
        Private ReadOnly Window As EsViewWindow
        Public ReadOnly Property ViewLabel As New EsViewLabel
        Public Property CurrentLoadID As Integer
        Public Property Current_Combination_ID As Integer
        Public Property Current_CombinationEnvelope_ID As Integer

        Friend Sub New(ds As DataSet, w As EsViewWindow)
            Data = ds
            Window = w
        End Sub
        ''' <summary>The LoadType of the current load in the Load table, 0 when it has none.</summary>
        Public Function GetCurrentLoadType() As Integer
            Dim r = Data.Tables("Load").Select("ID=" & CurrentLoadID)
            Return If(r.Length > 0, CInt(r(0)("LoadType")), 0)
        End Function
        ''' <summary>Applies the ShowSetResult row's scale to the view and redraws.</summary>
        Public Sub ShowResult()
            Dim r = Data.Tables("ShowSetResult").Rows(0)
            Dim s = Window.ViewSet.ViewScale
            s.ResultScale = r("ResultScale")
            s.DeformationScale = If(r("WithDeformation"), s.ResultScale, 0)
            Window.ViewSet.ViewScale = s
            Window.Invalidate()
        End Sub
    End Class

End Namespace
