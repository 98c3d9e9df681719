' Stand-in (kind B, plain stand-in for an outside engine): the reinforced-concrete section-design classes
' (namespace Easy.SectionDesign). No design is done: the engines write the bar count N, spacing S / Space
' back into the parameter objects as 0 and return zeroed results; ComputeSectionProperty gives the height
' and width of the section outline it is handed. EsSCSteelMaterial_ is an invented name (src/ never spells it).

Namespace Easy.SectionDesign

    Public Class EsSCSteelMaterial_
        Public Property Es As Double
        Public Property Fyc As Double
        Public Property Fyt As Double
    End Class

    Public Class EsSCConcreteMaterial
        Public Property Ec As Double
        Public Property Fc As Double
        Public Property Fcu As Double
        Public Property Ft As Double
        Public Property ftk As Double

        ' Strain limits are not derived by the stand-in; nothing reads them.
        Public Sub ComputeEpsiloncu()
        End Sub
    End Class

    Public Class EsSCConcreteLimitParameter
        Public Property MinRatioOfReinforcement As Double
        Public Property MaxRatioOfReinforcement As Double
        Public Property ThicknessOfCover As Double
        Public Property PermitCrackWidth As Double
    End Class

    Public Class EsSCBeamDesignMomentValue
        Public Property BearingMoment As Double
        Public Property SeismicMoment As Double
        Public Property QuasiPermanentMoment As Double
        Public Property MG As Double
    End Class

    Public Class EsSCBeamDesignShearForceValue
        Public Property BearingShearForce As Double
        Public Property SeismicShearForce As Double
    End Class

    Public Class EsSCPlaneDesignShearForceValue
        Public Property BearingShearForce As Double
        Public Property SeismicShearForce As Double
    End Class

    Public Class EsSCShellDesignStressValue
        Public Property BearingS As Double
        Public Property SeismicS As Double
        Public Property QuasiPermanentS As Double
    End Class

    Public Class EsSCSuperPositionPlaneDesignMomentValue
        Public Property BearingMoment As Double
        Public Property SeismicMoment As Double
        Public Property QuasiPermanentMoment As Double
        Public Property MG As Double
    End Class

    Public Class EsSCBeamReinforcementParameter
        Public Property D As Double
        Public Property N As Integer
        Public Property Location As Integer
        Public Property ShapeType As Integer
        Public Property Material As New EsSCSteelMaterial_
    End Class

    Public Class EsSCStirrupParameter
        Public Property D As Double
        Public Property N As Integer
        Public Property Space As Double
        Public Property Material As New EsSCSteelMaterial_
    End Class

    Public Class EsSCPlaneReinforcementParameter
        Public Property D As Double
        Public Property S As Double
        Public Property Material As New EsSCSteelMaterial_
    End Class

    Public Class EsSCShellReinforcementParameter
        Public Property D As Double
        Public Property S As Double
        Public Property Material As New EsSCSteelMaterial_
    End Class

    Public Class EsSCBeamSectionReinforcementResult
        Public Property CrackWidth As Double
        Public Property Mu As Double
        Public Property RatioOfReinforcement As Double
        Public Property IsCrackWidthOk As Boolean
        Public Property IsMuOk As Boolean
        Public Property IsRatioOfReinforcementOk As Boolean
    End Class

    Public Class EsSCBeamSectionStirrupResult
        Public Property RatioOfStirrup As Double
        Public Property Vu As Double
        Public Property IsRatioOfStirrupOk As Boolean
        Public Property IsVuOk As Boolean
    End Class

    Public Class EsSCPlaneSectionReinforcementResult
        Public Property CrackWidth As Double
        Public Property IsCrackWidthOk As Boolean
        Public Property IsMuOk As Boolean
        Public Property Mu As Double
    End Class

    Public Class EsSCPlaneSectionShearForceResult
        Public Property A As Double
        Public Property Su As Double
    End Class

    Public Class EsSCShellSectionReinforcementResult
        Public Property CrackWidth As Double
        Public Property IsCrackWidthOk As Boolean
        Public Property IsSuOk As Boolean
        Public Property Su As Double
    End Class

    Public Class EsSCConcreteBeamSection
        Public Property Concrete As New EsSCConcreteMaterial
        Public Property A As Double
        Public Property BOfBelly As Double
        Public Property H As Double
        Public Property NSectionNode As Integer
        Public Property SectionNodes As Double(,)

        ' H and BOfBelly are the height and width of the outline SectionNodes(1..NSectionNode, 1..2) (x, y).
        Public Sub ComputeSectionProperty()
            H = 0 : BOfBelly = 0
            If SectionNodes Is Nothing OrElse NSectionNode < 1 Then Return
            Dim n = Math.Min(NSectionNode, SectionNodes.GetUpperBound(0))
            Dim xs = Enumerable.Range(1, n).Select(Function(i) SectionNodes(i, 1)).ToList()
            Dim ys = Enumerable.Range(1, n).Select(Function(i) SectionNodes(i, 2)).ToList()
            H = ys.Max() - ys.Min()
            BOfBelly = xs.Max() - xs.Min()
        End Sub

        Public Function GetReinforcementResult(Limit As EsSCConcreteLimitParameter, Reinforcement As EsSCBeamReinforcementParameter, DesignValue As EsSCBeamDesignMomentValue, b1 As Boolean, b2 As Boolean) As EsSCBeamSectionReinforcementResult
            Reinforcement.N = 0
            Return New EsSCBeamSectionReinforcementResult
        End Function

        Public Function GetStirrupResult(Limit As EsSCConcreteLimitParameter, Stirrup As EsSCStirrupParameter, DesignValue As EsSCBeamDesignShearForceValue, b1 As Boolean, b2 As Boolean) As EsSCBeamSectionStirrupResult
            Stirrup.N = 0
            Stirrup.Space = 0
            Return New EsSCBeamSectionStirrupResult
        End Function
    End Class

    Public Class EsSCSuperposedBeamSection
        Public Property Concrete As New EsSCConcreteMaterial
        Public Property NSectionNode1 As Integer
        Public Property NSectionNode2 As Integer
        Public Property SectionNode1s As Double(,)
        Public Property SectionNode2s As Double(,)

        ' Section properties of the two stages are not derived by the stand-in; nothing reads them.
        Public Sub ComputeSuperposedSectionProperty()
        End Sub

        Public Function GetReinforcementResult(Limit As EsSCConcreteLimitParameter, Reinforcement As EsSCBeamReinforcementParameter, DesignValue As EsSCBeamDesignMomentValue, b1 As Boolean, b2 As Boolean) As EsSCBeamSectionReinforcementResult
            Reinforcement.N = 0
            Return New EsSCBeamSectionReinforcementResult
        End Function
    End Class

    Public Class EsSCSuperPositionPlaneSection
        Public Property Concrete As New EsSCConcreteMaterial
        Public Property H As Double
        Public Property H0 As Double

        Public Function GetReinforcementResult(Limit As EsSCConcreteLimitParameter, Reinforcement As EsSCPlaneReinforcementParameter, DesignValue As EsSCSuperPositionPlaneDesignMomentValue, b1 As Boolean, b2 As Boolean) As EsSCPlaneSectionReinforcementResult
            Reinforcement.S = 0
            Return New EsSCPlaneSectionReinforcementResult
        End Function

        Public Function GetSuperPositionReinforcementResult(Limit As EsSCConcreteLimitParameter, Reinforcement As EsSCPlaneReinforcementParameter, DesignValue As EsSCSuperPositionPlaneDesignMomentValue, b1 As Boolean, b2 As Boolean) As EsSCPlaneSectionReinforcementResult
            Reinforcement.S = 0
            Return New EsSCPlaneSectionReinforcementResult
        End Function

        Public Function GetShearForceResult(Limit As EsSCConcreteLimitParameter, Reinforcement As EsSCPlaneReinforcementParameter, DesignValue As EsSCPlaneDesignShearForceValue) As EsSCPlaneSectionShearForceResult
            Return New EsSCPlaneSectionShearForceResult
        End Function
    End Class

    Public Class EsSCShellSection
        Public Property Concrete As New EsSCConcreteMaterial
        Public Property H As Double

        Public Function GetReinforcementResult(Limit As EsSCConcreteLimitParameter, Reinforcement As EsSCShellReinforcementParameter, DesignValue As EsSCShellDesignStressValue, b1 As Boolean, b2 As Boolean) As EsSCShellSectionReinforcementResult
            Reinforcement.S = 0
            Return New EsSCShellSectionReinforcementResult
        End Function
    End Class

End Namespace
