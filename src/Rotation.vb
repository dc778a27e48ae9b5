Module Rotation
    ''' <summary>
    ''' Turns (dblX, dblY) about (dblCenterX, dblCenterY) by dblAngle degrees, counter-clockwise.
    ''' </summary>
    Public Sub MojiRotation(ByVal dblCenterX As Double, ByVal dblCenterY As Double, ByRef dblX As Double, ByRef dblY As Double, ByVal dblAngle As Double)
        Dim dblRad As Double = dblAngle * Math.PI / 180
        Dim dblDx As Double = dblX - dblCenterX
        Dim dblDy As Double = dblY - dblCenterY
        dblX = dblCenterX + dblDx * Math.Cos(dblRad) - dblDy * Math.Sin(dblRad)
        dblY = dblCenterY + dblDx * Math.Sin(dblRad) + dblDy * Math.Cos(dblRad)
    End Sub
End Module
