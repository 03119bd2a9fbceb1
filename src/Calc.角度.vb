' Computes the direction angle and length of a plane vector (x, y). Angles are found in decimal
' degrees, counterclockwise from the positive x axis, moved into 0 to 360, then packed by DMS as
' d.mmss or by DMS_xs as d.mmssss; DEG unpacks d.mmss to decimal degrees.
Partial Module Calc

    Public Function clacJD(ByVal x As Double, ByVal y As Double) As Double
        Dim jd As Double

        If x = 0 Then
            jd = 90 * (y / Math.Abs(y))
        Else
            ' For x < 0 the first term adds 180, so (-1, 1) gives 180 - 45 = 135; for x > 0 it
            ' adds nothing.
            jd = 90 * (1 - x / Math.Abs(x)) + Math.Atan(y / x) * 180 / Math.PI
        End If

        If jd < 0 Then
            jd = jd + 360
        End If
        Return DMS(jd)
    End Function

    Public Function clacJD_xs(ByVal x As Double, ByVal y As Double) As Double
        Dim jd As Double

        If x = 0 Then
            jd = 90 * (y / Math.Abs(y))
        Else
            jd = 90 * (1 - x / Math.Abs(x)) + Math.Atan(y / x) * 180 / Math.PI
        End If

        If jd < 0 Then
            jd = jd + 360
        End If
        Return DMS_xs(jd)
    End Function


    Public Function clacJL(ByVal x As Double, ByVal y As Double)
        Dim jl As Double
        jl = Math.Sqrt(x * x + y * y)
        Return jl
    End Function

    Public Function DMS(ByVal x As Double) As Double
        Dim d, f, m, s As Double
        d = Math.Floor(x)
        f = x - d
        m = Math.Floor(f * 60)
        s = (f - m / 60) * 3600
        ' Seconds that round up to 60 carry into the minutes, and 60 minutes into the degrees.
        If s >= 59.5 Then m = m + 1 : s = 0
        If m = 60 Then d = d + 1 : m = 0
        ' Adding 0.00005 before flooring rounds to four decimals, so 30.5 degrees packs to 30.30.
        DMS = Math.Floor((d + m / 100 + s / 10000 + 0.00005) * 10000) / 10000
    End Function
    Public Function DMS_xs(ByVal x As Double) As Double
        Dim d, f, m, s As Double
        d = Math.Floor(x)
        f = x - d
        m = Math.Floor(f * 60)
        s = (f - m / 60) * 3600
        If s >= 59.995 Then m = m + 1 : s = 0
        If m = 60 Then d = d + 1 : m = 0
        DMS_xs = Math.Floor((d + m / 100 + s / 10000 + 0.0000005) * 1000000) / 1000000
    End Function

    Public Function DEG(ByVal x As Double) As Double
        ' The tiny offset stops floating-point error in values such as 30.30 from flooring to one
        ' minute less.
        x += 0.0000000000001
        Dim d, m, s As Double
        d = Math.Floor(x)
        m = Math.Floor((x - d) * 100)
        s = Math.Floor((x - d - m / 100) * 1000000) / 100
        DEG = d + m / 60 + s / 3600
    End Function

End Module
