' Draws a retaining wall and its surroundings as shapes in the StructureKit window, using a wall
' parameter object and the kit's dataset. RedrawAllDesignStructure clears the window, reloads the
' dataset, writes the wall's corner coordinates into the WallCommon row and then runs the ReDraw
' methods in a fixed order. The wall, ground, soil and fill methods each append elevation labels
' to one shared Levels list, and ReDrawLevel draws that list as a single shape, so it has to run
' after them. Each method builds its own EsShape with a fixed ID and adds it to the window. Water
' levels, loads and slope results are read from tables of the cached dataset.
Option Compare Text
Option Strict Off
Imports System.Data
Imports Easy
Friend Class DrawStructure
    ''' <summary>
    ''' Cached dataset from StructureKit.GetData. The constructor loads it and
    ''' RedrawAllDesignStructure reloads it, so the water, load and slope methods read the tables as
    ''' they stood at the last load.
    ''' </summary>
    Dim mydataset As DataSet
    Public Sub New()
        mydataset = EasyDB.StructureKit.GetData
    End Sub

    ''' <summary>
    ''' Full rebuild of the drawing. Shape and section removal comes first, so every shape added
    ''' afterwards starts from an empty window.
    ''' </summary>
    Public Sub RedrawAllDesignStructure(ByVal WallParamter As Easy.EasyTool.RetainingWallStructure.EsTLWallParamter)
        ' With Resume Next, a statement that raises an error is skipped and the next one runs, so
        ' one failing draw step does not stop the later ones.
        On Error Resume Next
        EasyDB.StructureKit.GetWindow.Shapes.DeleteAllShape()
        EasyDB.StructureKit.GetWindow.Parameters.DeleteAllBeamSectionShape()
        ' Reloaded here so that ReDrawWaterLevel, ReDrawDesignLoad and ReDrawSlopeResult see
        ' current rows.
        mydataset = EasyDB.StructureKit.GetData
        ' Shared collector for elevation labels. Only the wall, ground-line, soil, fill-soil and
        ' back-soil steps add to it before ReDrawLevel consumes it.
        Dim Levels As New List(Of EsLevel)
        Dim SLWConner As Easy.EasyTool.RetainingWallStructure.EsTLWallConnerPoint = WallParamter.GetConnerPoint
        ' These three writes into the first WallCommon row store the wall's bottom level and its
        ' right-hand x at top and bottom. That row must already exist.
        mydataset.Tables("WallCommon").Rows(0)("StructureDownlevel") = SLWConner.DownLeftPoint.y
        mydataset.Tables("WallCommon").Rows(0)("StructureUpx") = SLWConner.UpRightPoint.x
        mydataset.Tables("WallCommon").Rows(0)("StructureDownx") = SLWConner.DownRightPoint.x
        ' Order matters only for Levels, which must be filled before the ReDrawLevel call below.
        ReDrawRetainWall(WallParamter, Levels)
        ReDrawGroundLine(WallParamter, Levels)
        ReDrawSoil(WallParamter, Levels)
        ReDrawFillSoil(WallParamter, Levels)
        ReDrawBackSoil(WallParamter, Levels)
        ReDrawLevel(Levels)
        ReDrawWaterLevel(WallParamter)
        ReDrawDesignLoad()
        ReDrawSlopeResult()
    End Sub
    ''' <summary>
    ''' Builds shape 1 for wall regions outside the soil and shape 15 for regions inside it. Back
    ''' lines and soil hatching go into shape 1 as ground lines, and area corner labels go into
    ''' Levels. Profile coordinates (x, y) become model x and z, with model y running along the
    ''' wall.
    ''' </summary>
    Public Sub ReDrawRetainWall(ByVal WallParamter As Easy.EasyTool.RetainingWallStructure.EsTLWallParamter, ByVal Levels As List(Of EsLevel))
        On Error Resume Next
        ' Because of As New, each of the two variables gets its own new EsShape.
        Dim StructureSlab, StructureSlabSoil As New Easy.EsShape
        StructureSlab.ID = 1
        StructureSlab.Color = New Easy.EsColor(0.5, 0.5, 0.5, 0)
        StructureSlab.FontSize = 14
        StructureSlabSoil.ID = 15
        StructureSlabSoil.Color = New Easy.EsColor(0.5, 0.5, 0, 0)
        StructureSlabSoil.FontSize = 14
        Dim ESPM As New EasyTool.EsTLPlaneStructure
        Dim WallPlane As Easy.EsPolygon
        Dim ip As Integer
        Dim CP As Easy.EasyTool.EsTLPoint2D
        Dim Level As New Easy.EsLevel
        For Each WallArea In WallParamter.WallAreas
            For Each WallRegion In WallArea.AddRegions
                ' Each region is repeated Ny times, offset along the wall by Stepy. For example,
                ' Ny = 3 and Stepy = 2 give offsets 0, 2 and 4. Ny below 1 adds no polygon.
                For i = 1 To WallRegion.Ny
                    Dim Stepy As Double = (i - 1) * WallRegion.Stepy
                    WallPlane = New Easy.EsPolygon
                    ' A region lying in the XY plane is taken as a plan outline. It is extruded by
                    ' Lengthz with its vertices placed at mid-thickness, z0 + Lengthz / 2.
                    If WallRegion.IsLineInXYPlane Then
                        For ip = 1 To WallRegion.Points.Count
                            CP = WallRegion.Points.Item(ip - 1)
                            WallPlane.Vertexs.Add(New Easy.EsPoint(CP.x, CP.y + Stepy, WallRegion.z0 + WallRegion.Lengthz / 2))
                        Next
                        WallPlane.lineWidth = WallRegion.LineWidth
                        WallPlane.Normal.Vx = 0
                        WallPlane.Normal.Vy = 0
                        WallPlane.Normal.Vz = 1
                        WallPlane.h = WallRegion.Lengthz
                    Else
                        ' The three length tests are independent. Each one that is positive sets
                        ' the normal and extrusion depth h and adds its own mapping of the points.
                        If WallRegion.Lengthx > 0 Then
                            WallPlane.Normal.Vx = 1
                            WallPlane.Normal.Vy = 0
                            WallPlane.Normal.Vz = 0
                            WallPlane.h = WallRegion.Lengthx
                            For ip = 1 To WallRegion.Points.Count
                                CP = WallRegion.Points.Item(ip - 1)
                                ' Here the profile x becomes the along-wall coordinate (plus
                                ' Stepy) and the profile y becomes z. The plane sits at the middle
                                ' of the x thickness.
                                WallPlane.Vertexs.Add(New Easy.EsPoint(WallRegion.x0 + WallRegion.Lengthx / 2, CP.x + Stepy, CP.y))
                            Next
                        End If
                        If WallRegion.Lengthy > 0 Then
                            WallPlane.Normal.Vx = 0
                            WallPlane.Normal.Vy = -1
                            WallPlane.Normal.Vz = 0
                            WallPlane.h = WallRegion.Lengthy
                            For ip = 1 To WallRegion.Points.Count
                                CP = WallRegion.Points.Item(ip - 1)
                                ' Here the profile x stays x and the profile y becomes z. The
                                ' plane sits at the middle of the y length, shifted by Stepy.
                                WallPlane.Vertexs.Add(New Easy.EsPoint(CP.x, WallRegion.y0 + WallRegion.Lengthy / 2 + Stepy, CP.y))
                            Next
                        End If
                        If WallRegion.Lengthz > 0 Then
                            WallPlane.Normal.Vx = 0
                            WallPlane.Normal.Vy = 0
                            WallPlane.Normal.Vz = 1
                            WallPlane.h = WallRegion.Lengthz
                            For ip = 1 To WallRegion.Points.Count
                                CP = WallRegion.Points.Item(ip - 1)
                                WallPlane.Vertexs.Add(New Easy.EsPoint(CP.x, CP.y + Stepy, WallRegion.z0 + WallRegion.Lengthz / 2))
                            Next
                        End If
                    End If
                    ' Regions inside the soil go into their own shape, drawn in their own colour.
                    If Not WallRegion.IsInSideSoil Then
                        StructureSlab.Polygons.Add(WallPlane)
                    Else
                        StructureSlabSoil.Polygons.Add(WallPlane)
                    End If
                Next
            Next
            ' After each area's regions, two labels are placed 2 units right of the area's lower
            ' and upper right corners. For example, a corner y of -3.456 is labelled -3.46 at z =
            ' -3.456.
            Level = New Easy.EsLevel
            Level.x = WallArea.ConnerPoint.DownRightPoint.x + 2
            Level.y = 0
            Level.z = WallArea.ConnerPoint.DownRightPoint.y
            Level.Text = Math.Round(WallArea.ConnerPoint.DownRightPoint.y, 2)
            Levels.Add(Level)
            Level = New Easy.EsLevel
            Level.x = WallArea.ConnerPoint.UpRightPoint.x + 2
            Level.y = 0
            Level.z = WallArea.ConnerPoint.UpRightPoint.y
            Level.Text = Math.Round(WallArea.ConnerPoint.UpRightPoint.y, 2)
            Levels.Add(Level)
        Next
        Dim LineFrom As Easy.EsLine
        ' Back lines are drawn in the y = 0 plane, with each line's profile y used as z.
        For Each Line In WallParamter.WallBackLines
            LineFrom = New Easy.EsLine
            LineFrom.x1 = Line.Line.P1.x
            LineFrom.y1 = 0
            LineFrom.z1 = Line.Line.P1.y
            LineFrom.x2 = Line.Line.P2.x
            LineFrom.y2 = 0
            LineFrom.z2 = Line.Line.P2.y
            StructureSlab.GroundLines.Add(LineFrom)
        Next
        For Each WallSoil In WallParamter.WallBackSoils
            Dim Lstep = 0.5
            ' Hatch lines are spread evenly over the band, about 0.5 apart, with at least 2
            ' intervals. For example, x1 = 0 and x2 = 3 give nL = 6 and seven lines at x = 0, 0.5,
            ' …, 3. Each line runs from the lower edge (y1 to y2) to the upper edge (y3 to y4), with
            ' both edges interpolated over the same nL.
            Dim nL As Integer = Math.Max((WallSoil.x2 - WallSoil.x1) / Lstep, 2)
            ' Step is recomputed so that nL intervals exactly span x1 to x2. A width of 3.2 gives
            ' 3.2 / 0.5 = 6.4, which converts to nL = 6, so the step becomes about 0.533.
            Lstep = (WallSoil.x2 - WallSoil.x1) / nL
            ' Rise per interval along the lower edge (y1 to y2) and the upper edge (y3 to y4). The
            ' hatch line with index ip joins the two edges at the same x.
            Dim StepL As Double = (WallSoil.y2 - WallSoil.y1) / nL
            Dim StepL1 As Double = (WallSoil.y4 - WallSoil.y3) / nL
            For ip = 0 To nL
                LineFrom = New Easy.EsLine
                LineFrom.x1 = WallSoil.x1 + Lstep * ip
                LineFrom.y1 = 0
                LineFrom.z1 = WallSoil.y1 + StepL * ip
                LineFrom.x2 = WallSoil.x1 + Lstep * ip
                LineFrom.y2 = 0
                LineFrom.z2 = WallSoil.y3 + StepL1 * ip
                StructureSlab.GroundLines.Add(LineFrom)
            Next
            ' Lower and upper edges of the band. The upper one runs from x3 to x4, while the hatch
            ' lines use the x1-based spacing.
            LineFrom = New Easy.EsLine
            LineFrom.x1 = WallSoil.x1
            LineFrom.y1 = 0
            LineFrom.z1 = WallSoil.y1
            LineFrom.x2 = WallSoil.x2
            LineFrom.y2 = 0
            LineFrom.z2 = WallSoil.y2
            StructureSlab.GroundLines.Add(LineFrom)
            LineFrom = New Easy.EsLine
            LineFrom.x1 = WallSoil.x3
            LineFrom.y1 = 0
            LineFrom.z1 = WallSoil.y3
            LineFrom.x2 = WallSoil.x4
            LineFrom.y2 = 0
            LineFrom.z2 = WallSoil.y4
            StructureSlab.GroundLines.Add(LineFrom)
        Next
        ' Both shapes are added even if one has no polygons.
        EasyDB.StructureKit.GetWindow.Shapes.AddNew(StructureSlab)
        EasyDB.StructureKit.GetWindow.Shapes.AddNew(StructureSlabSoil)
    End Sub

    ''' <summary>
    ''' Builds shape 4: the front ground from x = -50 to the wall at x = 0, an optional suppression
    ''' layer, and the back ground from x = 0 out to x = 50. Each part adds its elevation label to
    ''' Levels.
    ''' </summary>
    Public Sub ReDrawGroundLine(ByVal WallParamter As Easy.EasyTool.RetainingWallStructure.EsTLWallParamter, ByVal Levels As List(Of EsLevel))
        On Error Resume Next
        Dim StructureSlab As New Easy.EsShape
        StructureSlab.ID = 4
        StructureSlab.DL = 0.5
        StructureSlab.Color = New Easy.EsColor(0.3, 0, 0.3, 0)
        StructureSlab.FontSize = 14
        StructureSlab.WorkPlaneNormalVector.Vx = 0
        StructureSlab.WorkPlaneNormalVector.Vy = -1
        StructureSlab.WorkPlaneNormalVector.Vz = 0
        Dim WallFront As Easy.EasyTool.RetainingWallStructure.EsTLWallFront = WallParamter.WallFront
        Dim Line As New Easy.EsLine
        Dim Level As New Easy.EsLevel
        Line.x1 = -50
        Line.x2 = 0
        Line.y1 = 0
        Line.y2 = 0
        ' The far end of the front ground is shifted by 50 / gradient over its 50-unit run, and a
        ' gradient of 0 gives level ground. For example, GroundLevel 2 with gradient 5 gives z1 =
        ' 2 - 10 = -8.
        Line.z1 = WallFront.GroundLevel - IIf(WallFront.GrounGradient = 0, 0, 50 / WallFront.GrounGradient)
        Line.z2 = WallFront.GroundLevel
        StructureSlab.GroundLines.Add(Line)

        Level = New Easy.EsLevel
        Level.x = -25
        Level.y = 0
        Level.z = WallFront.GroundLevel
        Level.Text = Math.Round(WallFront.GroundLevel, 2)
        Levels.Add(Level)

        ' The suppression layer is a slope from -L2 at ground level up to -L1 at height H, then a
        ' flat top back to the wall. With L1 = 3, L2 = 5 and H = 1, the lines run (-5, G) to (-3,
        ' G+1) and (-3, G+1) to (0, G+1), and the label sits at x = -1.5.
        If WallFront.WithSuppressionLayer Then
            Line = New Easy.EsLine
            Line.x1 = -WallFront.SuppressionLayerL1
            Line.x2 = 0
            Line.y1 = 0
            Line.y2 = 0
            Line.z1 = WallFront.GroundLevel + WallFront.SuppressionLayerH
            Line.z2 = Line.z1
            StructureSlab.GroundLines.Add(Line)
            Line = New Easy.EsLine
            Line.x1 = -WallFront.SuppressionLayerL2
            Line.x2 = -WallFront.SuppressionLayerL1
            Line.y1 = 0
            Line.y2 = 0
            Line.z1 = WallFront.GroundLevel
            Line.z2 = WallFront.GroundLevel + WallFront.SuppressionLayerH
            StructureSlab.GroundLines.Add(Line)
            Level = New Easy.EsLevel
            Level.x = -WallFront.SuppressionLayerL1 / 2
            Level.y = 0
            Level.z = WallFront.GroundLevel + WallFront.SuppressionLayerH
            Level.Text = Math.Round(WallFront.GroundLevel + WallFront.SuppressionLayerH, 2)
            Levels.Add(Level)
        End If

        Dim WallBack As Easy.EasyTool.RetainingWallStructure.EsTLWallBack = WallParamter.WallBack
        ' Sloped back ground has three parts: flat at UpLevel for L1, a rise of DH over L2, and
        ' flat again to x = 50. Labels go at the middle of the first flat and at the top of the
        ' slope.
        If WallBack.WithGradientGround Then
            Line = New Easy.EsLine
            Line.x1 = 0
            Line.x2 = WallBack.L1
            Line.y1 = 0
            Line.y2 = 0
            Line.z1 = WallBack.UpLevel
            Line.z2 = WallBack.UpLevel
            StructureSlab.GroundLines.Add(Line)
            Line = New Easy.EsLine
            Line.x1 = WallBack.L1
            Line.x2 = WallBack.L1 + WallBack.L2
            Line.y1 = 0
            Line.y2 = 0
            Line.z1 = WallBack.UpLevel
            Line.z2 = WallBack.UpLevel + WallBack.DH
            StructureSlab.GroundLines.Add(Line)
            Line = New Easy.EsLine
            Line.x1 = WallBack.L1 + WallBack.L2
            Line.x2 = 50
            Line.y1 = 0
            Line.y2 = 0
            Line.z1 = WallBack.UpLevel + WallBack.DH
            Line.z2 = Line.z1
            StructureSlab.GroundLines.Add(Line)
            Level = New Easy.EsLevel
            Level.x = WallBack.L1 / 2
            Level.y = 0
            Level.z = WallBack.UpLevel
            Level.Text = Math.Round(WallBack.UpLevel, 2)
            Levels.Add(Level)
            Level = New Easy.EsLevel
            Level.x = WallBack.L1 + WallBack.L2
            Level.y = 0
            Level.z = WallBack.UpLevel + WallBack.DH
            Level.Text = Math.Round(WallBack.UpLevel + WallBack.DH, 2)
            Levels.Add(Level)
        Else
            Line = New Easy.EsLine
            Line.x1 = 0
            Line.x2 = 50
            Line.y1 = 0
            Line.y2 = 0
            Line.z1 = WallBack.UpLevel
            Line.z2 = WallBack.UpLevel
            StructureSlab.GroundLines.Add(Line)
            Level = New Easy.EsLevel
            Level.x = 25
            Level.y = 0
            Level.z = WallBack.UpLevel
            Level.Text = Math.Round(WallBack.UpLevel, 2)
            Levels.Add(Level)
        End If

        EasyDB.StructureKit.GetWindow.Shapes.AddNew(StructureSlab)
    End Sub

    ''' <summary>
    ''' Builds shape 5: one horizontal line across -50 to 50 at the bottom of each foundation soil
    ''' layer, each labelled at x = -5.
    ''' </summary>
    Public Sub ReDrawSoil(ByVal WallParamter As Easy.EasyTool.RetainingWallStructure.EsTLWallParamter, ByVal Levels As List(Of EsLevel))
        On Error Resume Next
        Dim StructureSlab As New Easy.EsShape
        StructureSlab.ID = 5
        StructureSlab.DL = 0.5
        StructureSlab.Color = New Easy.EsColor(0, 0, 1, 0)
        Dim WallBottom As Easy.EasyTool.RetainingWallStructure.EsTLWallBottom = WallParamter.WallBottom
        For Each Soils In WallBottom.Soils
            Dim Line As New Easy.EsLine
            Dim Level As Easy.EsLevel
            Line.x1 = -50
            Line.x2 = 50
            Line.y1 = 0
            Line.y2 = 0
            Line.z1 = Soils.DownLevel
            Line.z2 = Soils.DownLevel
            StructureSlab.Lines.Add(Line)
            Level = New Easy.EsLevel
            Level.Text = Math.Round(Soils.DownLevel, 2)
            Level.x = -5
            Level.y = 0
            Level.z = Soils.DownLevel
            Levels.Add(Level)
        Next
        EasyDB.StructureKit.GetWindow.Shapes.AddNew(StructureSlab)
    End Sub

    ''' <summary>
    ''' Builds shape 6: one line per back-fill soil layer, at that layer's bottom level, from the
    ''' wall's lower right x out to 50. Each is labelled at x = 5.
    ''' </summary>
    Public Sub ReDrawBackSoil(ByVal WallParamter As Easy.EasyTool.RetainingWallStructure.EsTLWallParamter, ByVal Levels As List(Of EsLevel))
        On Error Resume Next
        Dim StructureSlab As New Easy.EsShape
        StructureSlab.ID = 6
        StructureSlab.DL = 0.5
        StructureSlab.Color = New Easy.EsColor(1, 1, 0, 0)
        StructureSlab.LinePattern = 52428
        StructureSlab.FontSize = 14

        Dim SLWConner As Easy.EasyTool.RetainingWallStructure.EsTLWallConnerPoint = WallParamter.GetConnerPoint
        For Each Soils In WallParamter.WallBack.GetSoillayers
            Dim Line As New Easy.EsLine
            Dim Level As Easy.EsLevel
            Line.x1 = SLWConner.DownRightPoint.x
            Line.x2 = 50
            Line.y1 = 0
            Line.y2 = 0
            Line.z1 = Soils.DownLevel
            Line.z2 = Soils.DownLevel
            StructureSlab.Lines.Add(Line)
            Level = New Easy.EsLevel
            Level.Text = Math.Round(Soils.DownLevel, 2)
            Level.x = 5
            Level.y = 0
            Level.z = Soils.DownLevel
            Levels.Add(Level)
        Next
        EasyDB.StructureKit.GetWindow.Shapes.AddNew(StructureSlab)
    End Sub

    ''' <summary>
    ''' Builds shape 7 for the excavation slope behind the wall. The slope starts at the lower right
    ''' corner at WallBack.DownLevel and rises 100 for every 100 × DigSlopeGradient of run. It is
    ''' cut where it meets the prism slope, the back ground line, or both.
    ''' </summary>
    Public Sub ReDrawFillSoil(ByVal WallParamter As Easy.EasyTool.RetainingWallStructure.EsTLWallParamter, ByVal Levels As List(Of EsLevel))
        On Error Resume Next
        Dim WallBack As Easy.EasyTool.RetainingWallStructure.EsTLWallBack = WallParamter.WallBack
        Dim StructureSlab As New Easy.EsShape
        StructureSlab.ID = 7
        StructureSlab.DL = 0.25
        StructureSlab.Color = New Easy.EsColor(0.3, 0, 0.3, 0)
        StructureSlab.FontSize = 14
        Dim SLWConner As Easy.EasyTool.RetainingWallStructure.EsTLWallConnerPoint = WallParamter.GetConnerPoint
        Dim Line As New Easy.EsLine
        Dim Level As New Easy.EsLevel
        Dim P1x As Double = SLWConner.DownRightPoint.x
        Dim P2x, P3x, P4x As Double
        Dim P1y As Double = WallBack.DownLevel
        ' The second point lies 100 units higher. A gradient of 0.5 puts it 50 to the right, so
        ' the gradient here is horizontal run per unit rise.
        P2x = P1x + 100 * WallBack.DigSlopeGradient
        Dim P2y As Double = P1y + 100
        Dim P3y, P4y, CrossX, CrossY As Double
        ' The excavation slope is drawn only when a fill soil is set, meaning an ID above 0.
        ' Otherwise a single flat line runs at UpLevel from the wall's upper right x to 50.
        If WallBack.FillSoil.ID > 0 Then
            ' The prism is a flat top of length PrismL at PrismUpLevel from the wall, followed by
            ' a slope falling 100 per 100 × PrismGradient of run. The code then uses CrossX and
            ' CrossY as the point where this slope meets the excavation slope.
            If WallBack.WithPrism Then
                P3x = SLWConner.DownRightPoint.x + WallBack.PrismL
                P3y = WallBack.PrismUpLevel
                P4x = P3x + 100 * WallBack.PrismGradient
                P4y = P3y - 100
                EasyTool.EsTLGeometry.Is_Two_Line_Cross(P1x, P1y, P2x, P2y, P3x, P3y, P4x, P4y, CrossX, CrossY, 0.000001)
                Line = New Easy.EsLine()
                Line.x1 = SLWConner.DownRightPoint.x
                Line.x2 = SLWConner.DownRightPoint.x + WallBack.PrismL
                Line.y1 = 0
                Line.y2 = 0
                Line.z1 = WallBack.PrismUpLevel
                Line.z2 = WallBack.PrismUpLevel
                StructureSlab.Lines.Add(Line)
                Line = New Easy.EsLine()
                Line.x1 = SLWConner.DownRightPoint.x + WallBack.PrismL
                Line.x2 = CrossX
                Line.y1 = 0
                Line.y2 = 0
                Line.z1 = WallBack.PrismUpLevel
                Line.z2 = CrossY
                StructureSlab.Lines.Add(Line)
                Level = New Easy.EsLevel
                Level.Text = Math.Round(WallBack.PrismUpLevel, 2)
                Level.x = SLWConner.DownRightPoint.x + WallBack.PrismL / 2
                Level.y = 0
                Level.z = WallBack.PrismUpLevel
                Levels.Add(Level)
            End If
            ' This test chooses which ground line the excavation slope is cut against. It computes
            ' the x the slope reaches at height UpLevel + DH. If that x lies beyond L1 + L2, the
            ' upper flat is used; otherwise the sloped segment, extended, is used. Example: a
            ' corner x of 2, DownLevel -4, UpLevel 0, DH 2 and gradient 0.5 give 2 + 6 × 0.5 = 5,
            ' which is less than L1 + L2 = 7, so the slope is used.
            If WallBack.WithGradientGround And WallBack.DH > 0 Then
                If SLWConner.DownRightPoint.x + (WallBack.UpLevel + WallBack.DH - WallBack.DownLevel) * WallBack.DigSlopeGradient > WallBack.L1 + WallBack.L2 Then
                    P3x = 0
                    P3y = WallBack.UpLevel + WallBack.DH
                    P4x = 100
                    P4y = WallBack.UpLevel + WallBack.DH
                Else
                    P3x = WallBack.L1
                    P3y = WallBack.UpLevel
                    P4x = WallBack.L1 + WallBack.L2
                    P4y = WallBack.UpLevel + WallBack.DH
                End If
            Else
                ' Level ground is passed as a horizontal line through x = 0 and x = 100 at
                ' UpLevel.
                P3x = 0
                P3y = WallBack.UpLevel
                P4x = 100
                P4y = WallBack.UpLevel
            End If
            ' The second intersection sets the end of the drawn excavation slope. It overwrites
            ' CrossX and CrossY from the prism case, which have already been used.
            EasyTool.EsTLGeometry.Is_Two_Line_Cross(P1x, P1y, P2x, P2y, P3x, P3y, P4x, P4y, CrossX, CrossY, 0.000001)
            Line = New Easy.EsLine()
            Line.x1 = SLWConner.DownRightPoint.x
            Line.x2 = CrossX
            Line.y1 = 0
            Line.y2 = 0
            Line.z1 = WallBack.DownLevel
            Line.z2 = CrossY
            StructureSlab.GroundLines.Add(Line)
        Else
            Line = New Easy.EsLine()
            Line.x1 = SLWConner.UpRightPoint.x
            Line.x2 = 50
            Line.y1 = 0
            Line.y2 = 0
            Line.z1 = WallBack.UpLevel
            Line.z2 = WallBack.UpLevel
            StructureSlab.GroundLines.Add(Line)
        End If
        ' The suppression layer is drawn in this shape as well, with the same geometry as in
        ' ReDrawGroundLine, but only when its height is positive.
        If WallParamter.WallFront.WithSuppressionLayer And WallParamter.WallFront.SuppressionLayerH > 0 Then
            Line = New Easy.EsLine
            Line.x1 = -WallParamter.WallFront.SuppressionLayerL2
            Line.x2 = -WallParamter.WallFront.SuppressionLayerL1
            Line.y1 = 0
            Line.y2 = 0
            Line.z1 = WallParamter.WallFront.GroundLevel
            Line.z2 = WallParamter.WallFront.GroundLevel + WallParamter.WallFront.SuppressionLayerH
            StructureSlab.GroundLines.Add(Line)
            Line = New Easy.EsLine
            Line.x1 = -WallParamter.WallFront.SuppressionLayerL1
            Line.x2 = 0
            Line.y1 = 0
            Line.y2 = 0
            Line.z1 = WallParamter.WallFront.GroundLevel + WallParamter.WallFront.SuppressionLayerH
            Line.z2 = Line.z1
            StructureSlab.GroundLines.Add(Line)
            Level = New Easy.EsLevel
            Level.Text = Math.Round(WallParamter.WallFront.GroundLevel + WallParamter.WallFront.SuppressionLayerH, 2)
            Level.x = -WallParamter.WallFront.SuppressionLayerL1 / 2
            Level.y = 0
            Level.z = WallParamter.WallFront.GroundLevel + WallParamter.WallFront.SuppressionLayerH
            Levels.Add(Level)
        End If
        EasyDB.StructureKit.GetWindow.Shapes.AddNew(StructureSlab)
    End Sub

    ''' <summary>
    ''' Draws every collected elevation label as one shape, ID 8. The shape is given the list object
    ''' itself.
    ''' </summary>
    Public Sub ReDrawLevel(ByVal Levels As List(Of EsLevel))
        On Error Resume Next
        Dim StructureSlab As New Easy.EsShape
        StructureSlab.ID = 8
        StructureSlab.DL = 0.5
        StructureSlab.Color = New Easy.EsColor(1, 0, 1, 0)
        StructureSlab.FontSize = 14
        StructureSlab.WorkPlaneNormalVector.Vx = 0
        StructureSlab.WorkPlaneNormalVector.Vy = 1
        StructureSlab.WorkPlaneNormalVector.Vz = 0
        StructureSlab.Levels = Levels
        EasyDB.StructureKit.GetWindow.Shapes.AddNew(StructureSlab)
    End Sub

    ''' <summary>
    ''' Draws a short mark from x = -8 to -5 at the elevation of each water level row whose
    ''' CheckWater is true.
    ''' </summary>
    Public Sub ReDrawWaterLevel(ByVal WallParamter As Easy.EasyTool.RetainingWallStructure.EsTLWallParamter)
        On Error Resume Next
        '将设计水位绘制到图形窗口
        Dim StructureSlab As New Easy.EsShape
        StructureSlab.ID = 9
        StructureSlab.DL = 0.25
        StructureSlab.Color = New Easy.EsColor(0, 0, 1, 0)
        StructureSlab.FontSize = 14
        StructureSlab.WorkPlaneNormalVector.Vx = 0
        StructureSlab.WorkPlaneNormalVector.Vy = 1
        StructureSlab.WorkPlaneNormalVector.Vz = 0
        ' The row's ID indexes this array, so ID 1 takes the second label. An ID outside 0 to 3
        ' makes the text assignment fail; Resume Next skips that line, and the mark is still
        ' added.
        Dim C() As String = {"LHWL", "DHWL", "DLWL", "LLWL"}
        Dim daiz As DataRow
        Dim Waterlevel As EsWaterLevel
        For Each daiz In mydataset.Tables("WaterLevel").Select("CheckWater=true")
            Waterlevel = New EsWaterLevel
            Waterlevel.x1 = -8
            Waterlevel.x2 = -5
            Waterlevel.y1 = 0
            Waterlevel.y2 = 0
            Waterlevel.z1 = daiz.Item("WaterLevel")
            Waterlevel.z2 = daiz.Item("WaterLevel")
            Waterlevel.Text = C(daiz.Item("ID"))
            StructureSlab.WaterLevels.Add(Waterlevel)
        Next
        EasyDB.StructureKit.GetWindow.Shapes.AddNew(StructureSlab)
    End Sub

    ''' <summary>
    ''' Rebuilds load shape 10 for the current load case. It draws ground surcharges at the top
    ''' level and computed uniform and point loads at their profile positions, all at mid-length in
    ''' y and with signs flipped. MaxForce ends as the largest absolute value among the drawn loads.
    ''' </summary>
    Public Sub ReDrawDesignLoad()
        ' This read happens before On Error is set, so an error here goes to the caller instead of
        ' being skipped.
        Dim LoadID As Integer = EasyDB.StructureKit.StructureLoadAndResult.CurrentLoadID
        On Error Resume Next
        EasyDB.StructureKit.GetWindow.Shapes.DeleteShape(10)
        Dim Load As New Easy.EsShape
        Load.ID = 10
        Load.DL = 1
        Load.Color = New Easy.EsColor(0, 0, 1, 0)
        Load.FontSize = 14
        Dim UniLoad As Easy.EsUniformForce
        Dim ConLoad As Easy.EsConcentrateForce
        Dim StructureUpLevel As Double = mydataset.Tables("WallCommon").Rows(0)("StructureUpLevel")
        Dim StructureLength As Double = mydataset.Tables("WallCommon").Rows(0)("StructureLength")
        ' Maps derived load-case IDs back to a DesignLoad row ID. For a row with ID 3, the keys
        ' 103, 123, 143, 163 and 403, 423, 443, 463 all map to 3. A duplicate key makes Add fail,
        ' Resume Next skips it, and the first mapping stays.
        Dim LoadID_Soil As New Dictionary(Of Integer, Integer)
        Dim drs As DataRow() = mydataset.Tables("DesignLoad").Select("LoadType=8 and ID<200")
        For i As Integer = 0 To drs.Length - 1
            Dim dr = drs(i)
            For j As Integer = 1 To 4
                LoadID_Soil.Add(100 + 20 * (j - 1) + dr("ID"), dr("ID"))
                LoadID_Soil.Add(400 + 20 * (j - 1) + dr("ID"), dr("ID"))
            Next
        Next

        ' Ground surcharge rows are looked up only for load cases above 200, through the mapping
        ' built above.
        If LoadID > 200 Then
            For Each dr In mydataset.Tables("GroundUniformLoad").Select("ID=" & LoadID_Soil(LoadID))
                ' Rows with zero intensity are skipped. The remaining ones act at StructureUpLevel
                ' with q negated into Qz, so a positive q is drawn along negative z.
                If dr.Item("q") <> 0 Then
                    UniLoad = New Easy.EsUniformForce
                    UniLoad.IsLocalCoordinate = False
                    UniLoad.x1 = dr.Item("x1")
                    UniLoad.x2 = dr.Item("x2")
                    UniLoad.y1 = StructureLength / 2
                    UniLoad.y2 = StructureLength / 2
                    UniLoad.z1 = StructureUpLevel
                    UniLoad.z2 = StructureUpLevel
                    UniLoad.Qx1 = 0
                    UniLoad.Qx2 = 0
                    UniLoad.Qy1 = 0
                    UniLoad.Qy2 = 0
                    UniLoad.Qz1 = -dr.Item("q")
                    UniLoad.Qz2 = -dr.Item("q")
                    UniLoad.ShowAntiLoadText = True
                    Load.UniformForces.Add(UniLoad)
                    Load.MaxForce = Math.Max(Load.MaxForce, Math.Abs(dr.Item("q")))
                End If
            Next
            For Each dr In mydataset.Tables("GroundConcentrateLoad").Select("ID=" & LoadID_Soil(LoadID))
                If dr.Item("F") <> 0 Then
                    ConLoad = New Easy.EsConcentrateForce
                    ConLoad.x0 = dr.Item("x")
                    ConLoad.y0 = StructureLength / 2
                    ConLoad.z0 = StructureUpLevel
                    ConLoad.Fx = 0
                    ConLoad.Fy = 0
                    ConLoad.Fz = -dr.Item("F")
                    Load.MaxForce = Math.Max(Load.MaxForce, Math.Abs(dr.Item("F")))
                    ConLoad.ShowAntiLoadText = True
                    Load.ConcentrateForces.Add(ConLoad)
                End If
            Next
        End If

        ' A row is skipped only when all four components are zero. Horizontal qx becomes Qx and
        ' vertical qy becomes Qz, both negated, and the profile y1 and y2 become z.
        For Each dr In mydataset.Tables("UniformLoadResult").Select("ID=" & LoadID)
            If dr.Item("qx1") <> 0 Or dr.Item("qx2") <> 0 Or dr.Item("qy1") <> 0 Or dr.Item("qy2") <> 0 Then
                UniLoad = New Easy.EsUniformForce
                UniLoad.IsLocalCoordinate = False
                UniLoad.x1 = dr.Item("x1")
                UniLoad.x2 = dr.Item("x2")
                UniLoad.y1 = StructureLength / 2
                UniLoad.y2 = StructureLength / 2
                UniLoad.z1 = dr.Item("y1")
                UniLoad.z2 = dr.Item("y2")
                UniLoad.Qx1 = -dr.Item("qx1")
                UniLoad.Qx2 = -dr.Item("qx2")
                UniLoad.Qy1 = 0
                UniLoad.Qy2 = 0
                UniLoad.Qz1 = -dr.Item("qy1")
                UniLoad.Qz2 = -dr.Item("qy2")
                UniLoad.ShowAntiLoadText = True
                Load.UniformForces.Add(UniLoad)
                Load.MaxForce = Math.Max(Load.MaxForce, Math.Abs(dr.Item("qy1")))
                Load.MaxForce = Math.Max(Load.MaxForce, Math.Abs(dr.Item("qy2")))
                Load.MaxForce = Math.Max(Load.MaxForce, Math.Abs(dr.Item("qx1")))
                Load.MaxForce = Math.Max(Load.MaxForce, Math.Abs(dr.Item("qx2")))
            End If
        Next
        ' Each nonzero fvf becomes a point force at (x0, mid-length, y0) with Fz = -fvf.
        For Each dr In mydataset.Tables("WeigthLoadResult").Select("ID=" & LoadID)
            If dr.Item("fvf") <> 0 Then
                ConLoad = New Easy.EsConcentrateForce
                ConLoad.x0 = dr.Item("x0")
                ConLoad.y0 = StructureLength / 2
                ConLoad.z0 = dr.Item("y0")
                ConLoad.Fx = 0
                ConLoad.Fy = 0
                ConLoad.Fz = -dr.Item("fvf")
                ConLoad.ShowAntiLoadText = True
                Load.ConcentrateForces.Add(ConLoad)
                Load.MaxForce = Math.Max(Load.MaxForce, Math.Abs(dr.Item("fvf")))
            End If
        Next
        EasyDB.StructureKit.GetWindow.Shapes.AddNew(Load)
        Exit Sub
    End Sub


    ''' <summary>
    ''' Rebuilds shape 11 for the current combination. For each trial arc it draws a text at the arc
    ''' centre with K, r and the centre coordinates, plus the outline of each soil slice on that
    ''' arc. It then adds one line from the centre to the first slice.
    ''' </summary>
    Public Sub ReDrawSlopeResult()
        On Error Resume Next
        Dim SlopeID As Integer = EasyDB.StructureKit.StructureLoadAndResult.Current_Combination_ID
        Dim FaceLines As New Easy.EsShape
        FaceLines.ID = 11
        EasyDB.StructureKit.GetWindow.Shapes.DeleteShape(FaceLines.ID)
        FaceLines.Color = New Easy.EsColor(0.8, 0, 0.8, 0)
        FaceLines.DL = 0.5
        FaceLines.FontSize = 14
        ' Despite the name, this holds half the structure length, which is the y plane every text
        ' and line is drawn in.
        Dim StructureLength As Double = mydataset.Tables("WallCommon").Rows(0)("StructureLength") / 2
        Dim line As DataRow
        For Each Face In mydataset.Tables("ArcFaceResult").Select("CombinationID=" & SlopeID, "")
            FaceLines.Text2Ds.Add(New Easy.EsText2D(Face("x0"), StructureLength, Face("y0"), "K=" & Face("SafeCoeff") & ";(r=" & Face("r") & ",x0=" & Face("x0") & ",y0=" & Face("y0") & ")"))
            ' Each slice is drawn as a quadrilateral: one edge from y3 to y4, one from y1 to y2,
            ' and two verticals at x1 and x2 joining them.
            For Each line In mydataset.Tables("SoilBeltResult").Select("SlideFaceID=" & Face("SlideFaceID"), "")
                FaceLines.Lines.Add(New Easy.EsLine(line("x1"), StructureLength, line("y3"), line("x2"), StructureLength, line("y4")))
                FaceLines.Lines.Add(New Easy.EsLine(line("x1"), StructureLength, line("y1"), line("x2"), StructureLength, line("y2")))
                FaceLines.Lines.Add(New Easy.EsLine(line("x1"), StructureLength, line("y1"), line("x1"), StructureLength, line("y3")))
                FaceLines.Lines.Add(New Easy.EsLine(line("x2"), StructureLength, line("y2"), line("x2"), StructureLength, line("y4")))
            Next
            ' A radius line joins the arc centre to the (x1, y1) point of the first slice row
            ' returned by Select. It is drawn only when the arc has at least one slice.
            If mydataset.Tables("SoilBeltResult").Select("SlideFaceID=" & Face("SlideFaceID"), "").Length > 0 Then
                line = mydataset.Tables("SoilBeltResult").Select("SlideFaceID=" & Face("SlideFaceID"), "")(0)
                FaceLines.Lines.Add(New Easy.EsLine(Face("x0"), StructureLength, Face("y0"), line("x1"), StructureLength, line("y1")))
            End If
        Next
        EasyDB.StructureKit.GetWindow.Shapes.AddNew(FaceLines)
    End Sub

End Class
