' Stand-in for the FE plate solver pl.exe, a host program this machine cannot have. Started
' with no arguments in the solver folder, it reads $run$ there (line 1 the case's .in model,
' lines 2-4 its .aip, .ips and .ipu paths), and for each .aip point writes one CRLF line to the
' .ips (index Mxx Mxy Myy Qx Qy) and the .ipu (index Rx Ry Uz). The values are the Navier
' double-series solution of a simply supported rectangular plate over the model's extent (the
' bounding box of its extreme points) under the model's uniform load Q, with its thickness T,
' modulus E and Poisson's ratio XNU, with z up as SYTALIX reads them: the load deflects to
' negative Uz, sagging moments are negative and hogging ones positive.
Imports System.IO
Imports System.Globalization

Module Solver

    Function Main() As Integer
        ' Without $run$ there is no case: no output, and a non-zero exit code.
        If Not File.Exists("$run$") Then Return 1
        Dim run() As String = File.ReadAllLines("$run$")
        For i As Integer = 0 To run.Length - 1
            run(i) = run(i).Trim().Replace("\"c, Path.DirectorySeparatorChar)
        Next

        ' The .in fields in the order Geometry.OpenInput reads them, blank fields dropped: titles
        ' 0-1, NGAUSS 2, T 3, XNU 4, E 5, Q 6, ISOLVER 7, NEX 8 ... NCOLS 13, extreme points from 14.
        Dim fields As New List(Of String)
        For Each f As String In File.ReadAllText(run(0)).Split(New Char() {","c, ControlChars.Cr, ControlChars.Lf})
            If f.Trim() <> "" Then fields.Add(f.Trim())
        Next
        Dim t As Double = Val(fields(3))
        Dim nu As Double = Val(fields(4))
        Dim e As Double = Val(fields(5))
        Dim q As Double = Val(fields(6))
        Dim nex As Integer = CInt(Val(fields(8)))
        Dim x0, y0, x1, y1 As Double
        For i As Integer = 0 To nex - 1
            Dim x As Double = Val(fields(14 + 2 * i))
            Dim y As Double = Val(fields(15 + 2 * i))
            If i = 0 OrElse x < x0 Then x0 = x
            If i = 0 OrElse x > x1 Then x1 = x
            If i = 0 OrElse y < y0 Then y0 = y
            If i = 0 OrElse y > y1 Then y1 = y
        Next
        Dim a As Double = x1 - x0
        Dim b As Double = y1 - y0
        Dim d As Double = e * t ^ 3 / (12 * (1 - nu ^ 2))

        ' .aip: a point count, then one "X Y 0" line per point.
        Dim aip() As String = File.ReadAllLines(run(1))
        Dim npoints As Integer = CInt(Val(aip(0)))
        Dim ips As New Text.StringBuilder
        Dim ipu As New Text.StringBuilder
        Dim inv As CultureInfo = CultureInfo.InvariantCulture
        For p As Integer = 1 To npoints
            Dim xy() As String = aip(p).Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            Dim x As Double = Val(xy(0)) - x0
            Dim y As Double = Val(xy(1)) - y0
            ' Each point's sums start at zero (a bare Dim in a loop keeps the last pass's value).
            Dim w As Double = 0, wx As Double = 0, wy As Double = 0, mx As Double = 0
            Dim my As Double = 0, mxy As Double = 0, qx As Double = 0, qy As Double = 0
            ' Odd terms m, n = 1, 3 .. 19 of the load series 16 q / (pi^2 m n).
            For m As Integer = 1 To 19 Step 2
                For n As Integer = 1 To 19 Step 2
                    Dim am As Double = m * Math.PI / a
                    Dim bn As Double = n * Math.PI / b
                    Dim k As Double = am ^ 2 + bn ^ 2
                    Dim wmn As Double = 16 * q / (Math.PI ^ 2 * m * n) / (d * k ^ 2)
                    Dim sx As Double = Math.Sin(am * x), cx As Double = Math.Cos(am * x)
                    Dim sy As Double = Math.Sin(bn * y), cy As Double = Math.Cos(bn * y)
                    w += wmn * sx * sy
                    wx += wmn * am * cx * sy
                    wy += wmn * bn * sx * cy
                    mx += d * wmn * (am ^ 2 + nu * bn ^ 2) * sx * sy
                    my += d * wmn * (bn ^ 2 + nu * am ^ 2) * sx * sy
                    mxy -= d * (1 - nu) * wmn * am * bn * cx * cy
                    qx += d * wmn * k * am * cx * sy
                    qy += d * wmn * k * bn * sx * cy
                Next
            Next
            ' With w along the load: Mxx = D(w,xx + XNU w,yy), Myy likewise, Mxy = D(1 - XNU) w,xy,
            ' Qx = D (Laplacian w),x, Qy likewise; Rx = w,x, Ry = w,y; Uz = -w.
            ips.Append(String.Format(inv, "{0} {1:E6} {2:E6} {3:E6} {4:E6} {5:E6}", p, -mx, -mxy, -my, -qx, -qy) & vbCrLf)
            ipu.Append(String.Format(inv, "{0} {1:E6} {2:E6} {3:E6}", p, wx, wy, -w) & vbCrLf)
        Next
        File.WriteAllText(run(2), ips.ToString())
        File.WriteAllText(run(3), ipu.ToString())
        Return 0
    End Function

End Module
