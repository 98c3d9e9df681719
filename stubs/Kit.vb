' Working replacement (kind A): the structure kit as the program's data store. One live DataSet holds the framework
' tables (KitTables.vb) and every table the program adds; it is saved, backed up and opened as DataSet XML with its
' schema. EasyStructureData writes what it is handed into the framework tables and clears what it is told to clear.
Imports System.Globalization
Imports System.Reflection

Namespace EasyFiniteElement.EasyStructure

    Public Class EasyStructureKit
        Private ReadOnly Data As New DataSet("EasyStructure")
        Private ReadOnly Window As Easy.View.EsViewWindow
        Public ReadOnly Property CurrentWindowID As Integer = 1
        Public ReadOnly Property StructureData As EasyStructureData
        Public ReadOnly Property StructureSolver As EsStructureSolver
        Public ReadOnly Property StructureLoadAndResult As Easy.View.EsStructureLoadAndResult
        Public ReadOnly Property StructureOutPut As New EsStructureOutPut

        Public Sub New()
            EsFrameworkTables.Build(Data)
            EsFrameworkTables.Seed(Data)
            Window = New Easy.View.EsViewWindow(Data, CurrentWindowID)
            StructureData = New EasyStructureData(Data)
            StructureSolver = New EsStructureSolver(Data)
            StructureLoadAndResult = New Easy.View.EsStructureLoadAndResult(Data, Window)
            ApplyViewSettings()
        End Sub

        ''' <summary>The one live DataSet (the same instance for the kit's whole life).</summary>
        Public Function GetData() As DataSet
            Return Data
        End Function
        Public Function GetWindow() As Easy.View.EsViewWindow
            Return Window
        End Function
        Public Sub AttachToWindow(Host As Control)
            Window.Dock = DockStyle.Fill
            Host.Controls.Add(Window)
        End Sub
        Public Sub RemoveFromWindow(Host As Control)
            Host.Controls.Remove(Window)
        End Sub

        ''' <summary>Back to the freshly seeded framework tables alone, with an empty view.</summary>
        Public Sub NewStructure()
            EsFrameworkTables.Reset(Data)
            Window.Shapes.DeleteAllShape()
            Window.Shapes.ShowAll()
            Window.Selection = New Easy.EsSelectedObject
            Window.ShapeTool.Plates.Clear()
            StructureData.FileName = ""
            ApplyViewSettings()
        End Sub

        ''' <summary>Replaces the DataSet's content with the file's tables (written by Savefile or BackupData).</summary>
        Public Sub OpenFile(Path As String)
            Dim FromFile As New DataSet
            FromFile.ReadXml(Path, XmlReadMode.ReadSchema)
            Data.Relations.Clear()
            For Each t As DataTable In Data.Tables
                t.Constraints.Clear()
            Next
            Data.Tables.Clear()
            FromFile.Relations.Clear()
            For Each t In FromFile.Tables.Cast(Of DataTable)().ToList()
                FromFile.Tables.Remove(t)
                Data.Tables.Add(t)
            Next
            EsFrameworkTables.Build(Data)
            Data.AcceptChanges()
            Window.ShapeTool.Plates.Clear()
            StructureData.FileName = Path
            ApplyViewSettings()
        End Sub

        Public Sub ReDrawAll()
            Window.Invalidate()
        End Sub
        Public Sub ViewAll()
            Window.Invalidate()
        End Sub
        ''' <summary>Copies the view control's picture to the clipboard.</summary>
        Public Sub CopyImage()
            Using b As New Bitmap(Math.Max(1, Window.Width), Math.Max(1, Window.Height))
                Window.DrawToBitmap(b, New Rectangle(0, 0, b.Width, b.Height))
                Clipboard.SetImage(b)
            End Using
        End Sub

        ''' <summary>Applies the ShowSetColor row: the view keeps every colour, its background takes BackGroundColor.</summary>
        Public Sub SetColor()
            KeepRow("ShowSetColor")
            Dim c = ParseColor(Window.Settings("BackGroundColor"))
            If c.HasValue Then Window.BackColor = c.Value
            Window.Invalidate()
        End Sub
        ''' <summary>Applies the ShowSetFont row (label colours and sizes) to the view.</summary>
        Public Sub SetFont()
            KeepRow("ShowSetFont")
            Window.Invalidate()
        End Sub
        ''' <summary>Keeps the view's scales (as the scale sliders set them) in the ShowScale row.</summary>
        Public Sub SetViewScale()
            Dim r = Data.Tables("ShowScale").Rows(0)
            Dim s = Window.ViewSet.ViewScale
            r("CoordinateScale") = s.CoordinateScale
            r("NodeSupportScale") = s.NodeSupportScale
            r("FoundationScale") = s.ElasticFoundationScale
            r("LoadScale") = s.LoadScale
            r("ResultScale") = s.ResultScale
            r("LocalCoordinateScale") = s.LocalCoordinateScale
        End Sub
        ''' <summary>Applies the ShowScale row to the view's scales.</summary>
        Private Sub ApplyViewScale()
            Dim r = Data.Tables("ShowScale").Rows(0)
            Dim s = Window.ViewSet.ViewScale
            s.CoordinateScale = r("CoordinateScale")
            s.NodeSupportScale = r("NodeSupportScale")
            s.ElasticFoundationScale = r("FoundationScale")
            s.LoadScale = r("LoadScale")
            s.ResultScale = r("ResultScale")
            s.LocalCoordinateScale = r("LocalCoordinateScale")
            Window.ViewSet.ViewScale = s
            Window.Invalidate()
        End Sub

        Private Sub ApplyViewSettings()
            SetColor()
            SetFont()
            ApplyViewScale()
            Window.ViewSet.GridOn = Data.Tables("ShowSet").Rows(0)("GridOn")
        End Sub
        Private Sub KeepRow(TableName As String)
            Dim r = Data.Tables(TableName).Rows(0)
            For Each c As DataColumn In r.Table.Columns
                Window.Settings(c.ColumnName) = CStr(r(c))
            Next
        End Sub
        ''' <summary>"r,g,b" with components 0..1; Nothing when the text is not three numbers.</summary>
        Private Shared Function ParseColor(Text As String) As Color?
            Dim p = Text.Split(","c), v(2) As Double
            If p.Length < 3 Then Return Nothing
            For i = 0 To 2
                If Not Double.TryParse(p(i), NumberStyles.Float, CultureInfo.InvariantCulture, v(i)) Then Return Nothing
            Next
            Return Color.FromArgb(CInt(Math.Max(0, Math.Min(1, v(0))) * 255), CInt(Math.Max(0, Math.Min(1, v(1))) * 255), CInt(Math.Max(0, Math.Min(1, v(2))) * 255))
        End Function
    End Class

    ''' <summary>Files, backup and the writers of the framework tables.</summary>
    Public Class EasyStructureData
        Private ReadOnly Data As DataSet
        Public Property FileName As String = ""
        Public Property BackUpFileName As String = ""
        Public Property DataSetIsChanged As Boolean

        Friend Sub New(ds As DataSet)
            Data = ds
        End Sub

        ''' <summary>Writes the whole DataSet with its schema to Path.</summary>
        Public Sub Savefile(Path As String)
            Data.WriteXml(Path, XmlWriteMode.WriteSchema)
            FileName = Path
        End Sub
        ''' <summary>Writes the whole DataSet with its schema to BackUpFileName.</summary>
        Public Sub BackupData()
            Data.WriteXml(BackUpFileName, XmlWriteMode.WriteSchema)
        End Sub

        ''' <summary>Empties the table groups whose flag is set: the 19 Load* tables, the mesh (Node, Beam, Face), the
        ''' section-design results, the load-case results, the combination results and the envelope results.</summary>
        Public Sub ClearData(ClearLoads As Boolean, ClearMesh As Boolean, ClearSectionResults As Boolean, ClearStandardResults As Boolean,
                             ClearCombinationResults As Boolean, ClearEnvelopeResults As Boolean)
            Dim Groups = {ClearLoads, ClearMesh, ClearSectionResults, ClearStandardResults, ClearCombinationResults, ClearEnvelopeResults}
            For i = 0 To Groups.Length - 1
                If Not Groups(i) Then Continue For
                For Each t In EsFrameworkTables.ClearGroups(i)
                    Data.Tables(t).Clear()
                Next
            Next
        End Sub

        Public Sub AddSupports(Supports As List(Of Easy.Structure.FiniteElement.EsSupport), Tag As String)
            Dim Index = RowsByID("Support")
            For Each s In Supports
                Fill(RowFor(Index, "Support", s.ID), s)
            Next
        End Sub
        Public Sub AddFaceSections(Sections As List(Of Easy.Structure.EsFaceSection), Tag As String)
            Dim Index = RowsByID("FaceSection")
            For Each s In Sections
                Fill(RowFor(Index, "FaceSection", s.ID), s)
            Next
        End Sub
        Public Sub AddBeamSections(Sections As List(Of Easy.Structure.EsBeamSection), Tag As String)
            Dim Index = RowsByID("BeamSection")
            For Each s In Sections
                Dim r = RowFor(Index, "BeamSection", s.ID)
                Fill(r, s)
                r("GeometeryString") = s.GeometeryParameterString
                r("StartNodes") = s.GetStartNodeString()
                r("EndNodes") = s.GetEndNodeString()
                r("BeamSectionBearingCapcity") = s.BeamSectionBearingCapcity.GetString()
                r("SteelBeamSection") = s.SteelBeamSection.GetString()
                r("UnUniformBeamSection") = s.UnUniformBeamSection.GetString()
                r("color") = s.Color.GetString()
                r("ForceCoeff") = s.ForceCoeff.GetString()
            Next
        End Sub

        ''' <summary>One StepSolveDisableProperty row per support or edge release the step disables, one
        ''' StepSolveChangeToProperty row per support or face section it swaps.</summary>
        Public Sub AddStepSolveParameter(StepNo As Integer, p As Easy.Structure.FiniteElement.EsStepSolveParameter)
            Dim Disable = Data.Tables("StepSolveDisableProperty"), ChangeTo = Data.Tables("StepSolveChangeToProperty")
            For Each id In p.DisablePropertyList.Supports
                Disable.Rows.Add(StepNo, "Support", id)
            Next
            For Each id In p.DisablePropertyList.EdgeReleases
                Disable.Rows.Add(StepNo, "EdgeRelease", id)
            Next
            For Each c In p.PropertyChangeToList.Supports
                ChangeTo.Rows.Add(StepNo, "Support", c.FromID, c.ToID)
            Next
            For Each c In p.PropertyChangeToList.FaceSections
                ChangeTo.Rows.Add(StepNo, "FaceSection", c.FromID, c.ToID)
            Next
        End Sub

        ''' <summary>Appends one row to Table: LoadID plus the load's fields (Vertexs as "x,y,z;x,y,z").</summary>
        Public Sub AddLoad(LoadID As Integer, Load As Easy.Structure.FiniteElement.EsStructureLoad, Table As DataTable, Tag As String)
            Dim r = Table.NewRow()
            Fill(r, Load)
            r("LoadID") = LoadID
            Dim Face = TryCast(Load, Easy.Structure.FiniteElement.EsLoadLocalTrapeziumUniformOnFace)
            If Face IsNot Nothing AndAlso Table.Columns.Contains("Vertexs") Then
                r("Vertexs") = String.Join(";", Face.Vertexs.Select(Function(v) String.Format(CultureInfo.InvariantCulture, "{0},{1},{2}", v.x, v.y, v.z)))
            End If
            Table.Rows.Add(r)
        End Sub

        ''' <summary>Writes the added nodes and beams into Node and Beam (replacing rows with the same ID) and removes the
        ''' deleted ones.</summary>
        Public Sub ChangedData(Added As Easy.EsShapeList, Deleted As Easy.EsShapeList, DeletedIDs As Easy.EsShapeIDList)
            For Each n In Deleted.Nodes
                For Each r In Data.Tables("Node").Select("ID=" & n.ID)
                    Data.Tables("Node").Rows.Remove(r)
                Next
            Next
            For Each b In Deleted.Beams
                For Each r In Data.Tables("Beam").Select("ID=" & b.ID)
                    Data.Tables("Beam").Rows.Remove(r)
                Next
            Next
            Dim Nodes = RowsByID("Node")
            For Each n In Added.Nodes
                Fill(RowFor(Nodes, "Node", n.ID), n)
            Next
            Dim Beams = RowsByID("Beam")
            For Each b In Added.Beams
                Fill(RowFor(Beams, "Beam", b.ID), b)
            Next
        End Sub

        Private Function RowsByID(TableName As String) As Dictionary(Of Integer, DataRow)
            Dim d As New Dictionary(Of Integer, DataRow)
            For Each r As DataRow In Data.Tables(TableName).Rows
                d(CInt(r("ID"))) = r
            Next
            Return d
        End Function
        ''' <summary>The row with this ID, added to the table when there is none.</summary>
        Private Function RowFor(Index As Dictionary(Of Integer, DataRow), TableName As String, ID As Integer) As DataRow
            Dim r As DataRow = Nothing
            If Not Index.TryGetValue(ID, r) Then
                r = Data.Tables(TableName).Rows.Add()
                r("ID") = ID
                Index(ID) = r
            End If
            Return r
        End Function
        ''' <summary>Copies every public scalar property of Item into the row's column of the same name (any case).</summary>
        Private Shared Sub Fill(Row As DataRow, Item As Object)
            For Each c As DataColumn In Row.Table.Columns
                Dim p = Item.GetType().GetProperty(c.ColumnName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                If p Is Nothing OrElse p.GetIndexParameters().Length > 0 Then Continue For
                Dim v = p.GetValue(Item, Nothing)
                If TypeOf v Is IConvertible Then Row(c) = v
            Next
        End Sub
    End Class

End Namespace
