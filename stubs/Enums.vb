' Working replacement (kind A): the enums and shared solver flags of EasyFiniteElement.EasyStructure that the program
' uses without qualifier. Their values are the integers the program stores in and selects from the DataSet
' (DesignLoadType codes, DesignLoad.IsSeismicLoad, WallCommon.CodeType).
Namespace EasyFiniteElement.EasyStructure

    ''' <summary>DesignLoad.LoadType, equal to the DesignLoadType codes (1 结构自重 … 10 均匀舱压).</summary>
    Public Enum LoadTypeEnum
        Dead = 1
        ActiveSoilPressure = 2
        PassiveSoilPressure = 3
        BackWater = 5
        BackWaterLine = 6
        GroundLoad = 8
        FloatingPressure = 9
        AverageExtract = 10
    End Enum

    ''' <summary>DesignLoad.IsSeismicLoad: Forword (1) rows are seismic-only, Back (-1) rows non-seismic-only, NONE (0) both.</summary>
    Public Enum ForAndBack
        NONE = 0
        Forword = 1
        Back = -1
    End Enum

    ''' <summary>
    ''' MoorLoad and WaterLoad are DesignLoadType codes: FrmLoad lists MoorLoad rows as the ground loads (8) and WaterLoad
    ''' rows as the mooring loads (7). SeismicForce and SeismicEarthPressure are compared with load IDs: 81 is the first
    ''' seismic inertia load and 21 the first seismic active earth pressure that CreateLoads writes.
    ''' </summary>
    Public Enum LoadType
        SeismicEarthPressure = 21
        SeismicForce = 81
        WaterLoad = 7
        MoorLoad = 8
    End Enum

    ''' <summary>Second index of FrmLoad's LoadCoeff(,) array.</summary>
    Public Enum LoadStateCoeff
        ULS_persistent_transient_AND_serviceability_state = 0
        ULS_seismic = 1
    End Enum

    ''' <summary>WallCommon.CodeType; 2 is the stored default, the code whose loads carry seismic combination coefficients.</summary>
    Public Enum CodeType
        GB5000 = 2
    End Enum

    ''' <summary>Shared options of a finite-element run, set by the solve form and read by Compute.</summary>
    Public Class EsStructureSolverParameter
        Public Shared Property ReMeshObject As Boolean
        Public Shared Property SolveStandardValue As Boolean
        Public Shared Property SolveCombinationValue As Boolean
        Public Shared Property SolveSectionValue As Boolean
    End Class

End Namespace
