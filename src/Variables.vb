''' <summary>
''' Holds program-wide state as public module fields, so any code in the project reads and writes
''' them directly without passing them around; nothing here initialises them or fixes an order of
''' use.
''' </summary>
Module Variables

    'GLOBAL VARIABLES
    Public BadVal As Object

    Public OrigRampCompMc As Double

    Public NoAutoScale As Boolean

    Public Elements As Integer

    Public CurCompType As Integer

    Public chtNewChart As Object
    Public chtNewChart2 As Object
    Public chConstants As Object

    Public chtseries1 As Object
    Public chtseries2 As Object
    Public chtseries3 As Object
    Public chtseries4 As Object

    Public chtName As Object
    Public chtPlotZone As String

    Public SMPS As Object

    ''' <summary>
    ''' Arrays declared with empty parentheses are Nothing until some code sizes them with ReDim, so
    ''' indexing them first raises an error.
    ''' </summary>
    Public TabPoint() As Integer

    ''' <summary>
    ''' With upper bound 0 this array starts with exactly one element, at index 0.
    ''' </summary>
    Public FcPoint(0) As Object
    Public TabModule() As Object

    Public TabArgument() As Object
    Public TabFrequency() As Object

    Public ModHs() As Object
    Public ArgHs() As Object

    Public ModRampHs() As Object
    Public ArgRampHs() As Object

    Public ModGs() As Object
    Public ArgGs() As Object

    Public ModTs() As Object
    Public ArgTs() As Object

    Public Hodnoty As Object
    Public SLpoleSAVE() As Object
    Public SLpoleLOAD() As Object

    Public LocOffset As Object
    ''' <summary>
    ''' Upper bound 2 gives three elements, indexes 0 through 2.
    ''' </summary>
    Public tabMinMax(2) As Object

    Public TabModule2 As Object
    Public TabArgument2 As Object
    Public TabFrequency2 As Object

    Public InUseFile As Object

    Public ModHsPower() As Object
    Public ArgHsPower() As Object
    Public ModHsRamp() As Object
    Public ArgHsRamp() As Object
    Public ModTsFinal() As Object
    Public ArgTsFinal() As Object

    Public ModFcPoint(0) As Object
    Public ArgFcPoint(0) As Object

    ''' <summary>
    ''' These collections start as Nothing and must be created with New before items are added.
    ''' </summary>
    Public Zones As Collection
    Public PowerZones As Collection
    Public RampCompZones As Collection

End Module
