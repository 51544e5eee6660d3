' Works out the shear reinforcement for one beam section by two methods and stores the result and
' an error code on the section. When toexport is set, it also copies a template workbook into
' Exportpath under the beam and section names and fills it with inputs and intermediate values.
' Both methods follow the same order: snapshot the running Excel processes, open the copy and
' unprotect it with pass, parse the section strings with Val, compute, then re-protect, save, quit
' and kill any new Excel processes.
Imports PLBD.designobjects

Partial Public Class Form1
	Inherits System.Windows.Forms.Form

	Sub SolveECPShear(ByVal abeam As DesignBeam, ByVal asection As designsection)
		' Process IDs taken here let the cleanup at the end kill only Excel processes that did not
		' exist before this call.
		Dim excelsBefore As Process() = Process.GetProcessesByName("EXCEL")
		Dim ExcelApp As Microsoft.Office.Interop.Excel.Application
		Dim xlWorkBook As Microsoft.Office.Interop.Excel.Workbook
		Dim xlWorkSheet As Microsoft.Office.Interop.Excel.Worksheet

		If toexport = True Then
			Dim mpath As String = My.Application.Info.DirectoryPath
			mpath += "\ECP Beam Shear.xlsx"
			Dim templatepath As String = Exportpath
			templatepath = templatepath & "\" & abeam.BeamName & "-" & asection.SectionName & "-Shear.xlsx"
			Dim fso = CreateObject("Scripting.FileSystemObject")
			Dim fileexists = fso.fileexists(templatepath)
			' The old export file is deleted first because File.Copy without overwrite throws when
			' the target already exists.
			If fileexists = True Then
				Kill(templatepath)
				System.IO.File.Copy(mpath, templatepath)
			Else
				System.IO.File.Copy(mpath, templatepath)
			End If

			ExcelApp = New Microsoft.Office.Interop.Excel.Application
			xlWorkBook = ExcelApp.Workbooks.Open(templatepath)
			xlWorkSheet = CType(xlWorkBook.Worksheets("sheet1"), Microsoft.Office.Interop.Excel.Worksheet)
			xlWorkSheet.Unprotect(pass)
		End If

		' Val turns unparsable or empty text into 0. A breadth or depth of 0 makes the Double
		' division for Vd give Infinity, or NaN when shear is also 0, instead of throwing.
		Dim fcu As Double = Val(asection.fcu)
		Dim fy As Double = Val(asection.Fyieldstirrups)
		Dim breadth As Double = Val(abeam.Breadth)
		Dim Depth As Double = Val(abeam.Depth)
		Dim V As Double = Val(asection.Shear)
		Dim gamc As Double = Val(ECPGamC)
		Dim gams As Double = Val(ECPGamS)

		Dim cover As Double = Val(asection.CoverBot)
		Dim perMetre As Double = 1000.0R
		Dim htot As Double = Depth + cover

		If toexport = True Then
			xlWorkSheet.Cells(7, 8).Value = abeam.BeamName
			xlWorkSheet.Cells(8, 8).Value = asection.SectionName
			xlWorkSheet.Cells(18, 4).Value = V
			xlWorkSheet.Cells(19, 4).Value = breadth
			' Depth is used as the effective depth, so the total height written here adds the
			' bottom cover back.
			xlWorkSheet.Cells(20, 4).Value = Depth + cover
			xlWorkSheet.Cells(21, 4).Value = cover
			xlWorkSheet.Cells(22, 4).Value = Depth

			xlWorkSheet.Cells(18, 9).Value = fy
			xlWorkSheet.Cells(19, 9).Value = fcu
			xlWorkSheet.Cells(20, 9).Value = gamc
			xlWorkSheet.Cells(21, 9).Value = gams
		End If

		' Example: V=150000, breadth=250, Depth=500 gives Vd=1.2.
		Dim Vd As Double = V / (breadth * Depth)
		If toexport = True Then
			xlWorkSheet.Cells(28, 4).Value = Vd
		End If

		' With fcu=25 and gamc=1.5, sqrt(16.667)=4.082, so vcr=2.858 and the example's 1.2 passes.
		Dim vcr As Double = 0.7 * (fcu / gamc) ^ 0.5
		If toexport = True Then
			xlWorkSheet.Cells(28, 9).Value = vcr
		End If

		' On -6 the method leaves ShearReinf unchanged, so the section keeps any earlier value.
		If Vd > vcr Then
			asection.ErrorShear = -6
		Else
			asection.ErrorShear = 0

			Dim vc As Double = 0.24 * (fcu / gamc) ^ 0.5
			If toexport = True Then
				xlWorkSheet.Cells(32, 4).Value = vc
			End If

			' Half of the concrete share is taken off. In the example vc=0.980, so
			' Vdd=1.2-0.490=0.710.
			Dim Vdd As Double = Vd - 0.5 * vc
			If toexport = True Then
				xlWorkSheet.Cells(32, 9).Value = Vdd
			End If

			' The steel stress is divided by gams and the result is scaled by perMetre. With
			' fy=240 and gams=1.15: 0.710*250*1000/208.7=850.5.
			Dim Asprov1 As Double = (Vdd * breadth * perMetre / (fy / gams))
			If toexport = True Then
				xlWorkSheet.Cells(36, 8).Value = Asprov1
			End If

			Dim Aspminonly As Double = 0.4 / fy * breadth * perMetre
			If toexport = True Then
				xlWorkSheet.Cells(42, 5).Value = Aspminonly
			End If

			' The larger value is kept. The minimum here is 0.4/240*250*1000=416.7, so the example
			' stores 850.5.
			If Asprov1 > Aspminonly Then
				asection.ShearReinf = Asprov1
			Else
				asection.ShearReinf = Aspminonly
			End If
		End If
		If toexport = True Then
			' The sheet is protected again before Save, so the file on disk stays locked.
			xlWorkSheet.Protect(pass)
			xlWorkBook.Save()
			ExcelApp.Workbooks.Close()
			ExcelApp.Application.Workbooks.Close()
			ExcelApp.Quit()

			' The COM reference is released before the process sweep. Any Excel process missing
			' from the starting snapshot is killed, even one started elsewhere during the call.
			If System.Runtime.InteropServices.Marshal.IsComObject(ExcelApp) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(ExcelApp)
			xlWorkSheet = Nothing
			xlWorkBook = Nothing
			ExcelApp = Nothing
			Dim oProcess As System.Diagnostics.Process
			Dim oProcessArray As System.Diagnostics.Process() = System.Diagnostics.Process.GetProcessesByName("EXCEL")
			For Each oProcess In oProcessArray
				If Not excelsBefore.Any(Function(before) before.Id = oProcess.Id) Then oProcess.Kill()
			Next
		End If
	End Sub

	Sub SolveACIShear(ByVal abeam As DesignBeam, ByVal asection As designsection)
		' This snapshot serves the same cleanup as in SolveECPShear.
		Dim excelsBefore As Process() = Process.GetProcessesByName("EXCEL")
		Dim ExcelApp As Microsoft.Office.Interop.Excel.Application
		Dim xlWorkBook As Microsoft.Office.Interop.Excel.Workbook
		Dim xlWorkSheet As Microsoft.Office.Interop.Excel.Worksheet

		If toexport = True Then
			Dim mpath As String = My.Application.Info.DirectoryPath
			mpath += "\ACI Beam Shear.xlsx"
			Dim templatepath As String = Exportpath
			templatepath = templatepath & "\" & abeam.BeamName & "-" & asection.SectionName & "-Shear.xlsx"
			Dim fso = CreateObject("Scripting.FileSystemObject")
			Dim fileexists = fso.fileexists(templatepath)
			If fileexists = True Then
				Kill(templatepath)
				FileCopy(mpath, templatepath)
			Else
				FileCopy(mpath, templatepath)
			End If

			ExcelApp = New Microsoft.Office.Interop.Excel.Application
			xlWorkBook = ExcelApp.Workbooks.Open(templatepath)
			xlWorkSheet = CType(xlWorkBook.Worksheets("sheet1"), Microsoft.Office.Interop.Excel.Worksheet)
			xlWorkSheet.Unprotect(pass)
		End If

		Dim breadth As Double = Val(abeam.Breadth)
		Dim Depth As Double = Val(abeam.Depth)
		Dim cover As Double = Val(asection.CoverBot)
		Dim Vu As Double = Val(asection.Shear)

		Dim fcu As Double = Val(asection.fcu)
		Dim fys As Double = Val(asection.Fyieldstirrups)
		Dim perMetre As Double = 1000.0R
		' feta scales both the concrete share and the cap in the checks below.
		Dim feta As Double = ACIPhiST

		Dim htot As Double = Depth + cover

		If toexport = True Then
			xlWorkSheet.Cells(7, 8).Value = abeam.BeamName
			xlWorkSheet.Cells(8, 8).Value = asection.SectionName
			xlWorkSheet.Cells(19, 4).Value = Vu
			xlWorkSheet.Cells(20, 4).Value = breadth
			xlWorkSheet.Cells(21, 4).Value = htot
			xlWorkSheet.Cells(22, 4).Value = cover
			xlWorkSheet.Cells(23, 4).Value = Depth

			xlWorkSheet.Cells(19, 9).Value = fys
			xlWorkSheet.Cells(20, 9).Value = fcu
			xlWorkSheet.Cells(21, 9).Value = feta
		End If
		' Example: fcu=25, breadth=250, Depth=500 gives Vc=0.7225*5*125000=90312.5 and
		' Vmax=412500.
		Dim Vc As Double = (0.17 * 0.85 * (fcu ^ 0.5)) * breadth * Depth
		If toexport = True Then
			xlWorkSheet.Cells(28, 4).Value = Vc
		End If

		Dim Vmax As Double = (0.66 * (fcu ^ 0.5)) * breadth * Depth
		If toexport = True Then
			xlWorkSheet.Cells(31, 4).Value = Vmax
		End If

		' A section that meets this condition gets ErrorShear -7 and keeps its previous
		' ShearReinf. One whose steel share would pass Vmax gets -8.
		If (Vc / 2) * 0.85 > Vu Then
			asection.ErrorShear = -7
		ElseIf Vu - feta * Vc > feta * Vmax Then
			asection.ErrorShear = -8
		Else
			' Example with Vu=200000 and feta=0.75: 38382.8 is not above Vu, and
			' 200000-67734.4=132265.6 stays under 309375, so the code is 0.
			asection.ErrorShear = 0

			' Both minimum areas scale with breadth*perMetre/fys. With fys=420: vcc=184.5 and
			' vcmin=208.3, so vc1=208.3.
			Dim vcc As Double = 0.062 * fcu ^ 0.5 * (breadth * perMetre / fys)
			Dim vcmin As Double = 0.35 * (breadth * perMetre / fys)
			Dim vc1 As Double

			If vcc > vcmin Then
				vc1 = vcc
			Else
				vc1 = vcmin
			End If

			If toexport = True Then
				xlWorkSheet.Cells(36, 6).Value = vcc
			End If

			' In the example: 132265.6/(0.75*420*500)*1000=839.8.
			Dim Asprov1 As Double = (Vu - feta * Vc) / (feta * fys * Depth) * perMetre
			If toexport = True Then
				xlWorkSheet.Cells(45, 7).Value = Asprov1
			End If

			' Converts the area back to the steel shear force, (Vu - feta × Vc) / feta.
			Dim AsprovAlt = Asprov1 * fys * Depth / perMetre
			If toexport = True Then
				xlWorkSheet.Cells(27, 9).Value = AsprovAlt
			End If

			' The required area or the larger minimum is stored, whichever is greater. The example
			' stores 839.8.
			If Asprov1 > vc1 Then
				asection.ShearReinf = Asprov1
			Else
				asection.ShearReinf = vc1
			End If
		End If
		' Cleanup is the same as in SolveECPShear: protect, save, quit, release, then kill only
		' the new Excel processes.
		If toexport = True Then
			xlWorkSheet.Protect(pass)
			xlWorkBook.Save()
			ExcelApp.Workbooks.Close()
			ExcelApp.Application.Workbooks.Close()
			ExcelApp.Quit()

			If System.Runtime.InteropServices.Marshal.IsComObject(ExcelApp) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(ExcelApp)
			xlWorkSheet = Nothing
			xlWorkBook = Nothing
			ExcelApp = Nothing
			Dim oProcess As System.Diagnostics.Process
			Dim oProcessArray As System.Diagnostics.Process() = System.Diagnostics.Process.GetProcessesByName("EXCEL")
			For Each oProcess In oProcessArray
				If Not excelsBefore.Any(Function(before) before.Id = oProcess.Id) Then oProcess.Kill()
			Next
		End If
	End Sub

End Class
