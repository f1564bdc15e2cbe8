Imports System.Runtime.CompilerServices
Imports System.Runtime.Serialization.Formatters.Binary

<Serializable()>
Module VectorExtentions
    ' Rotate a point in 2D-space. 
    <Extension()>
    Public Function Rotate(ByVal pt As PointF, ByVal angle As Double, ByVal center As PointF) As PointF
        ' The angle is in degrees, and CInt rounds the result to whole pixels. For example,
        ' (10,0) turned 90 about (0,0) gives (0,10).
        Dim vect As Vector = New Vector(
        pt.X - center.X, pt.Y - center.Y)

        ' Rotate the result. 
        vect = Rotate(vect, angle)

        ' Add the center back to the result. 
        Return New Point(CInt(vect.X + center.X), CInt(vect.Y + center.Y))
    End Function

    ' Rotate the vector. 
    <Extension()>
    Public Function Rotate(ByVal v As Vector,
    ByVal degrees As Double) As Vector
        Return RotateRadians(v, degrees * Math.PI / 180)
    End Function

    ' Rotate the vector. 
    <Extension()>
    Public Function RotateRadians(ByVal v As Vector,
    ByVal radians As Double) As Vector
        Dim ca As Double = Math.Cos(radians)
        Dim sa As Double = Math.Sin(radians)

        ' With Y growing downward, positive angles turn clockwise on screen.
        Return New Vector(ca * v.X - sa * v.Y, sa * v.X + ca * v.Y)
    End Function
End Module
