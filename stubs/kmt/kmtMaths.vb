' Stand-in for the maker's kmt library (kmtMaths): only the members that this program calls,
' each written from its callers. Bearings are in radians, clockwise from north.
Public Module kmtMaths

    Public Function asRads(ByVal dDegs As Double) As Double
        Return dDegs * Math.PI / 180.0
    End Function

    Public Function asDegs(ByVal dRads As Double) As Double
        Return dRads * 180.0 / Math.PI
    End Function

    ''' <summary>
    ''' The point dDist away from (dE0, dN0) on bearing dBrg.
    ''' </summary>
    Public Sub BrgDistCalc2D(ByVal dE0 As Double, ByVal dN0 As Double, ByVal dBrg As Double, ByVal dDist As Double, ByRef dE As Double, ByRef dN As Double)
        dE = dE0 + dDist * Math.Sin(dBrg)
        dN = dN0 + dDist * Math.Cos(dBrg)
    End Sub

    ''' <summary>
    ''' The bearing from the first point to the second, in [0, 2π).
    ''' </summary>
    Public Function GetBearing(ByVal dE1 As Double, ByVal dN1 As Double, ByVal dE2 As Double, ByVal dN2 As Double) As Double
        Dim dBrg As Double = Math.Atan2(dE2 - dE1, dN2 - dN1)
        If dBrg < 0 Then dBrg += 2 * Math.PI
        Return dBrg
    End Function

    Public Function GetDist(ByVal dE1 As Double, ByVal dN1 As Double, ByVal dE2 As Double, ByVal dN2 As Double) As Double
        Return Math.Sqrt((dE2 - dE1) ^ 2 + (dN2 - dN1) ^ 2)
    End Function

    Public Class dPT3d
        Public X As Double
        Public Y As Double
        Public Z As Double

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Reads "x,y,z"; "" gives 0,0,0.
        ''' </summary>
        Public Sub New(ByVal sXYZ As String)
            X = getCSVFieldN(0, sXYZ, ",")
            Y = getCSVFieldN(1, sXYZ, ",")
            Z = getCSVFieldN(2, sXYZ, ",")
        End Sub
    End Class

End Module
