' Declares Win32 GDI32 entry points and stock-object, fill-mode and region-combine constants, so
' managed drawing code can call GDI directly on device-context handles. In GDI a shape is filled
' by selecting a brush and pen into a device context and drawing with Polygon, PolyPolygon or a
' BeginPath, EndPath and FillPath sequence, then selecting the previous objects back. Regions are
' built with CreateRectRgn or CreatePolygonRgn, merged with CombineRgn, hit-tested with PtInRegion
' and released with DeleteObject. GraphicsLib repeats only BitBlt, in a Public class, while oldGDI
' has no access modifier and is therefore Friend to its assembly.
Imports System
Imports System.Diagnostics.CodeAnalysis
Imports Microsoft.Win32
Imports System.Runtime.InteropServices

Namespace GraphicsObjects
    Class oldGDI
        ''' <summary>
        ''' Indices for GetStockObject; stock objects belong to the system and need not be deleted.
        ''' </summary>
        Private Const WHITE_BRUSH As Integer = 0
        Private Const LTGRAY_BRUSH As Integer = 1
        Private Const GRAY_BRUSH As Integer = 2
        Private Const DKGRAY_BRUSH As Integer = 3
        Private Const BLACK_BRUSH As Integer = 4
        Private Const NULL_BRUSH As Integer = 5
        ''' <summary>
        ''' HOLLOW_BRUSH names the same stock brush as NULL_BRUSH, which fills nothing.
        ''' </summary>
        Private Const HOLLOW_BRUSH As Integer = NULL_BRUSH
        ''' <summary>
        ''' Once this stock DC brush is selected, its colour is changed with SetDCBrushColor instead
        ''' of creating and deleting one brush per colour.
        ''' </summary>
        Public Const DC_BRUSH As Integer = 18

        Private Const WHITE_PEN As Integer = 6
        Private Const BLACK_PEN As Integer = 7
        ''' <summary>
        ''' With the null pen selected, filled shapes are drawn without an outline.
        ''' </summary>
        Public Const NULL_PEN As Integer = 8

        Private Const ANSI_FIXED_FONT As Integer = 11
        Private Const ANSI_VAR_FONT As Integer = 12
        Private Const DEVICE_DEFAULT_FONT As Integer = 14
        Private Const DEFAULT_GUI_FONT As Integer = 17
        Private Const OEM_FIXED_FONT As Integer = 10
        Private Const SYSTEM_FONT As Integer = 13
        Private Const SYSTEM_FIXED_FONT As Integer = 16

        Private Const DEFAULT_PALETTE As Integer = 15

        ''' <summary>
        ''' Fill mode for SetPolyFillMode and CreatePolygonRgn: a point is inside when a ray from it
        ''' crosses the edges an odd number of times, so overlapping parts of one polygon become
        ''' holes.
        ''' </summary>
        Public Const ALTERNATE As Integer = 1
        ''' <summary>
        ''' CombineRgn modes; RGN_AND here and in CombineRgnStyles have the same value, 1, so either
        ''' form can be passed.
        ''' </summary>
        Public Const RGN_XOR As Integer = 3
        Public Const RGN_AND As Integer = 1
        Public Enum CombineRgnStyles
            RGN_AND = 1
            RGN_DIFF = 4
        End Enum


        ''' <summary>
        ''' SetLastError lets callers read Marshal.GetLastWin32Error after a False or zero result.
        ''' </summary>
        <DllImport("GDI32.DLL", CharSet:=System.Runtime.InteropServices.CharSet.Auto, SetLastError:=True)>
        Public Shared Function BitBlt(hdcDest As IntPtr, nXDest As Integer, nYDest As Integer, nWidth As Integer, nHeight As Integer, hdcSrc As IntPtr, nXSrc As Integer, nYSrc As Integer, dwRop As Integer) As Boolean
        End Function


        ''' <summary>
        ''' The Point array marshals as consecutive two-Int32 POINT records; ncount is the vertex
        ''' count, and GDI closes the polygon back to the first point.
        ''' </summary>
        <DllImport("GDI32.DLL", CharSet:=System.Runtime.InteropServices.CharSet.Auto, SetLastError:=True)>
        Public Shared Function Polygon(hdc As IntPtr, lppoints As System.Drawing.Point(), ncount As Integer) As Boolean
        End Function

        ''' <summary>
        ''' colorref is a COLORREF laid out as &amp;H00BBGGRR, so pure red is &amp;HFF; the previous
        ''' colour is returned.
        ''' </summary>
        <DllImport("GDI32.DLL", CharSet:=System.Runtime.InteropServices.CharSet.Auto, SetLastError:=True)>
        Public Shared Function SetDCBrushColor(hdc As IntPtr, colorref As Integer) As Integer
        End Function

        <DllImport("GDI32.DLL", CharSet:=System.Runtime.InteropServices.CharSet.Auto, SetLastError:=True)>
        Public Shared Function SetPolyFillMode(hdc As IntPtr, nPolyFillMode As Integer) As Integer
        End Function

        ''' <summary>
        ''' The caller owns the returned brush and frees it with DeleteObject once it is no longer
        ''' selected.
        ''' </summary>
        <DllImport("GDI32.DLL", CharSet:=System.Runtime.InteropServices.CharSet.Auto, SetLastError:=True)>
        Public Shared Function CreateSolidBrush(crColor As Integer) As Integer
        End Function

        ''' <summary>
        ''' Returns the object that was selected before; select that one back before deleting the
        ''' new object.
        ''' </summary>
        <DllImport("GDI32.DLL", CharSet:=System.Runtime.InteropServices.CharSet.Auto, SetLastError:=True)>
        Public Shared Function SelectObject(hdc As IntPtr, hObject As Integer) As Integer
        End Function

        <DllImport("GDI32.DLL", CharSet:=System.Runtime.InteropServices.CharSet.Auto, SetLastError:=True)>
        Public Shared Function GetStockObject(nIndex As Integer) As Integer
        End Function

        <DllImport("GDI32.DLL", CharSet:=System.Runtime.InteropServices.CharSet.Auto, SetLastError:=True)>
        Public Shared Function DeleteObject(hObject As Integer) As Integer
        End Function

        ''' <summary>
        ''' Drawing calls between BeginPath and EndPath are recorded into a path instead of painted;
        ''' FillPath then fills that path and discards it, using the current brush and fill mode.
        ''' </summary>
        <DllImport("GDI32.DLL", CharSet:=System.Runtime.InteropServices.CharSet.Auto, SetLastError:=True)>
        Public Shared Function BeginPath(hdc As Integer) As Integer
        End Function

        <DllImport("GDI32.DLL", CharSet:=System.Runtime.InteropServices.CharSet.Auto, SetLastError:=True)>
        Public Shared Function EndPath(hdc As Integer) As Integer
        End Function

        <DllImport("GDI32.DLL", CharSet:=System.Runtime.InteropServices.CharSet.Auto, SetLastError:=True)>
        Public Shared Function FillPath(hdc As Integer) As Integer
        End Function

        <DllImport("GDI32.DLL", CharSet:=System.Runtime.InteropServices.CharSet.Auto, SetLastError:=True)>
        Public Shared Function SelectClipRgn(hdc As Integer, hRgn As Integer) As Integer
        End Function

        <DllImport("GDI32.DLL", CharSet:=System.Runtime.InteropServices.CharSet.Auto, SetLastError:=True)>
        Public Shared Function CreatePolygonRgn(lppoints As System.Drawing.Point(), nCount As Integer, nPolyFillMode As Integer) As Integer
        End Function

        ''' <summary>
        ''' hDestRgn must already be a region, for example CreateRectRgn(0, 0, 0, 0); a zero result
        ''' means the combine failed.
        ''' </summary>
        <DllImport("GDI32.DLL", CharSet:=System.Runtime.InteropServices.CharSet.Auto, SetLastError:=True)>
        Public Shared Function CombineRgn(hDestRgn As Integer, hSrcRgn1 As Integer, hSrcRgn2 As Integer, nCombineMode As Integer) As Integer
        End Function

        ''' <summary>
        ''' Nonzero when the point lies inside the region.
        ''' </summary>
        <DllImport("GDI32.DLL", CharSet:=System.Runtime.InteropServices.CharSet.Auto, SetLastError:=True)>
        Public Shared Function PtInRegion(hRgn As Integer, X As Integer, Y As Integer) As Integer
        End Function

        ''' <summary>
        ''' The right and bottom edges lie outside the region.
        ''' </summary>
        <DllImport("GDI32.DLL", CharSet:=System.Runtime.InteropServices.CharSet.Auto, SetLastError:=True)>
        Public Shared Function CreateRectRgn(X1 As Integer, Y1 As Integer, X2 As Integer, Y2 As Integer) As Integer
        End Function

        ''' <summary>
        ''' lpPoint holds the vertices of every polygon one after another, and lpPolyCounts holds
        ''' each polygon's vertex count; two triangles take six points, counts {3, 3} and nCount 2.
        ''' </summary>
        <DllImport("GDI32.DLL", CharSet:=System.Runtime.InteropServices.CharSet.Auto, SetLastError:=True)>
        Public Shared Function PolyPolygon(hdc As Integer, lpPoint As System.Drawing.Point(), lpPolyCounts As Integer(), nCount As Integer) As Integer
        End Function

    End Class
    Public Class GraphicsLib
        ''' <summary>
        ''' dwRop selects the raster operation that combines source and destination pixels.
        ''' </summary>
        <DllImport("GDI32.DLL", CharSet:=CharSet.Auto, SetLastError:=True)> _
        Public Shared Function BitBlt(hdcDest As IntPtr, nXDest As Integer, nYDest As Integer, nWidth As Integer, nHeight As Integer, hdcSrc As IntPtr, nXSrc As Integer, nYSrc As Integer, dwRop As Integer) As Boolean
        End Function
    End Class
End Namespace
