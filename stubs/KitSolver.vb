' Stand-in (kind B, plain stand-in for the finite-element solver and the Robot export): Solve does no mechanics; it
' writes zero-valued result rows shaped by the model it is handed (one per face node or beam and load case,
' combination or combination type and step), so that the program's readers run, and reports its progress through
' EsMessageReporter.
Namespace EasyFiniteElement.EasyStructure

    Public Class EsStructureSolver
        Private ReadOnly Data As DataSet

        Friend Sub New(ds As DataSet)
            Data = ds
        End Sub

        ''' <summary>Rewrites ResultOfFace/ResultOfBeam (per Load row) when standard values are solved, and the
        ''' _Combination (per LoadCombination row) and _CombinationEnvelope (per combination type and step) tables when
        ''' combination values are solved. Every value is 0. Progress goes to EsMessageReporter: the main bar per table
        ''' written, the sub bar per case within it.</summary>
        Public Sub Solve()
            Dim FaceNodes As New List(Of Object())
            For Each r As DataRow In Data.Tables("Face").Rows
                For Each n In CStr(r("Nodes")).Split({","c}, StringSplitOptions.RemoveEmptyEntries).Distinct()
                    FaceNodes.Add({r("ID"), CInt(n)})
                Next
            Next
            Dim Beams = Data.Tables("Beam").Rows.Cast(Of DataRow)().Select(Function(r) New Object() {r("ID")}).ToList()
            Dim Jobs As New List(Of Tuple(Of String, List(Of Object()), List(Of Object())))
            If EsStructureSolverParameter.SolveStandardValue Then
                Dim Loads = Data.Tables("Load").Rows.Cast(Of DataRow)().Select(Function(r) New Object() {r("ID")}).ToList()
                Jobs.Add(Tuple.Create("ResultOfFace", Loads, FaceNodes))
                Jobs.Add(Tuple.Create("ResultOfBeam", Loads, Beams))
            End If
            If EsStructureSolverParameter.SolveCombinationValue Then
                Dim Combinations = Data.Tables("LoadCombination").Rows.Cast(Of DataRow)()
                Dim IDs = Combinations.Select(Function(r) New Object() {r("ID")}).ToList()
                Dim Envelopes = Combinations.Where(Function(r) CInt(r("CombinationType")) > 0).
                    Select(Function(r) Tuple.Create(CInt(r("CombinationType")), CInt(r("Step")))).Distinct().
                    Select(Function(t) New Object() {t.Item1, t.Item2}).ToList()
                Jobs.Add(Tuple.Create("ResultOfFace_Combination", IDs, FaceNodes))
                Jobs.Add(Tuple.Create("ResultOfBeam_Combination", IDs, Beams))
                Jobs.Add(Tuple.Create("ResultOfFace_CombinationEnvelope", Envelopes, FaceNodes))
                Jobs.Add(Tuple.Create("ResultOfBeam_CombinationEnvelope", Envelopes, Beams))
            End If
            For i = 0 To Jobs.Count - 1
                Write(Jobs(i).Item1, Jobs(i).Item2, Jobs(i).Item3)
                Easy.EsMessageReporter.ReportProgressFunction((i + 1) * 100 \ Jobs.Count)
            Next
        End Sub

        ''' <summary>Refills the table with one row per case and element: the case's keys, then the element's keys; the
        ''' value columns keep their default 0.</summary>
        Private Sub Write(TableName As String, Cases As List(Of Object()), Elements As List(Of Object()))
            Dim t = Data.Tables(TableName)
            t.Clear()
            t.BeginLoadData()
            For i = 0 To Cases.Count - 1
                For Each e In Elements
                    t.Rows.Add(Cases(i).Concat(e).ToArray())
                Next
                Easy.EsMessageReporter.ReportSubProgressFunction((i + 1) * 100 \ Cases.Count)
            Next
            t.EndLoadData()
        End Sub
    End Class

    Public Class EsStructureOutPut
        ''' <summary>The export to Robot has no stand-in output.</summary>
        Public Sub RobotOuput()
        End Sub
    End Class

End Namespace
