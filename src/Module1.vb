''' <summary>
''' Public variables shared across the program's forms: integer counters and numbered angles, long
''' position and movement values, two strings and three control references.
''' </summary>
Module Module1
    ''' <summary>
    ''' In VB.NET every name in the list takes the trailing As type, so all four are Integer.
    ''' </summary>
    Public libre, i, j, k As Integer
    Public angle1, angle2, angle3, angle4, angle5, angle6, angle7, angle8, angle9, angle10, angle11, angle12, angle13, angle14, angle15, angle16, angle17, angle18, angle19, angle20, angle21, angle22, angle23, angle24, angle25, angle26, angle27, angle28, angle29, angle30, angle31, angle32, angle33, angle34, angle35 As Integer
    Public lngPX, lngPY, lngMov, lngLen As Long
    Public saut As Long
    Public bouler As String
    Public boulev As String
    Public boule, boulerg, boulevt As Control

End Module
