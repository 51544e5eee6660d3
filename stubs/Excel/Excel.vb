' Stand-in for Microsoft Excel (Microsoft.Office.Interop.Excel), a host program that can't be
' had here. Only the members the suite calls; each workbook is a real .xlsx file opened,
' filled and saved through ClosedXML.
Imports ClosedXML.Excel

Namespace Microsoft.Office.Interop.Excel

    Public Enum XlBordersIndex
        xlEdgeLeft = 7
        xlEdgeTop = 8
        xlEdgeBottom = 9
        xlEdgeRight = 10
    End Enum

    Public Enum XlBorderWeight
        xlHairline = 1
        xlThin = 2
        xlMedium = -4138
        xlThick = 4
    End Enum

    Public Class Application
        ''' <summary>
        ''' Setting Visible shows nothing in this stub, unlike Excel, where True shows the
        ''' application window.
        ''' </summary>
        Public Property Visible As Boolean
        Public ReadOnly Property Workbooks As New Workbooks

        Public ReadOnly Property Application As Application
            Get
                Return Me
            End Get
        End Property

        Public Sub Quit()
            Workbooks.Close()
        End Sub
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Workbooks
        Private ReadOnly opened As New List(Of Workbook)

        Public Function Open(ByVal Filename As String) As Workbook
            Dim book As New Workbook(Filename)
            opened.Add(book)
            Return book
        End Function

        Public Sub Close()
            For Each book As Workbook In opened
                book.Close()
            Next
            opened.Clear()
        End Sub
    End Class

    Public Class Workbook
        Private ReadOnly path As String
        Private book As XLWorkbook
        Public ReadOnly Property ActiveSheet As Worksheet

        Friend Sub New(ByVal filename As String)
            path = filename
            ' Read through a stream: the file may carry another extension than .xlsx. The stream
            ' stays open: ClosedXML copies it again when the workbook is saved.
            book = New XLWorkbook(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(filename)))
            ActiveSheet = New Worksheet(book.Worksheets.First())
        End Sub

        Public ReadOnly Property Worksheets(ByVal Index As Object) As Worksheet
            Get
                If TypeOf Index Is String Then Return New Worksheet(book.Worksheet(CStr(Index)))
                Return New Worksheet(book.Worksheet(CInt(Index)))
            End Get
        End Property

        ''' <summary>
        ''' The empty body leaves every workbook as it was in this stub, unlike Excel, where
        ''' Activate makes the workbook the active one.
        ''' </summary>
        Public Sub Activate()
        End Sub

        Public Sub Save()
            ' The stream stays open: ClosedXML reads the workbook from it again at the next save.
            Dim output As New System.IO.MemoryStream
            book.SaveAs(output)
            System.IO.File.WriteAllBytes(path, output.ToArray())
        End Sub

        Friend Sub Close()
            If book IsNot Nothing Then book.Dispose()
            book = Nothing
        End Sub
    End Class

    Public Class Worksheet
        Private ReadOnly sheet As IXLWorksheet

        Friend Sub New(ByVal xlsheet As IXLWorksheet)
            sheet = xlsheet
        End Sub

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(sheet.Range(1, 1, XLHelper.MaxRowNumber, XLHelper.MaxColumnNumber))
            End Get
        End Property

        Public ReadOnly Property Range(ByVal Cell1 As Range, ByVal Cell2 As Range) As Range
            Get
                Return New Range(sheet.Range(Cell1.Cell.FirstCell(), Cell2.Cell.LastCell()))
            End Get
        End Property

        Public Sub Protect(Optional ByVal Password As Object = Nothing)
            If Not sheet.Protection.IsProtected Then sheet.Protect(CStr(Password))
        End Sub

        Public Sub Unprotect(Optional ByVal Password As Object = Nothing)
            If sheet.Protection.IsProtected Then sheet.Unprotect(CStr(Password))
        End Sub
    End Class

    Public Class Range
        Friend ReadOnly Cell As IXLRange

        Friend Sub New(ByVal xlrange As IXLRange)
            Cell = xlrange
        End Sub

        Default Public ReadOnly Property Item(ByVal RowIndex As Object, ByVal ColumnIndex As Object) As Range
            Get
                Return New Range(Cell.Cell(CInt(RowIndex), CInt(ColumnIndex)).AsRange())
            End Get
        End Property

        Public Property Value As Object
            Get
                Return Cell.FirstCell().Value
            End Get
            Set(ByVal value As Object)
                Cell.FirstCell().Value = value
            End Set
        End Property

        Public Property WrapText As Boolean
            Get
                Return Cell.Style.Alignment.WrapText
            End Get
            Set(ByVal value As Boolean)
                Cell.Style.Alignment.WrapText = value
            End Set
        End Property

        ' Excel's codes: 3 center, 2 left / center vertically.
        Public WriteOnly Property HorizontalAlignment As Integer
            Set(ByVal value As Integer)
                ' Any code other than 3 gives General alignment in this stub, so a left or right
                ' code is not applied as Excel would apply it.
                Cell.Style.Alignment.Horizontal = If(value = 3, XLAlignmentHorizontalValues.Center, XLAlignmentHorizontalValues.General)
            End Set
        End Property

        Public WriteOnly Property VerticalAlignment As Integer
            Set(ByVal value As Integer)
                ' Any code other than 2 gives bottom alignment in this stub, where Excel would
                ' apply the top or other vertical alignment the code asks for.
                Cell.Style.Alignment.Vertical = If(value = 2, XLAlignmentVerticalValues.Center, XLAlignmentVerticalValues.Bottom)
            End Set
        End Property

        Public ReadOnly Property Borders As New Borders(Me)

        Public Sub Merge()
            Cell.Merge()
        End Sub
    End Class

    ' All the range's borders; Item picks one edge of the whole range.
    Public Class Borders
        Private ReadOnly owner As Range

        Friend Sub New(ByVal range As Range)
            owner = range
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As XlBordersIndex) As Border
            Get
                Return New Border(owner, Index)
            End Get
        End Property

        Public WriteOnly Property Weight As Object
            Set(ByVal value As Object)
                owner.Cell.Style.Border.InsideBorder = Border.Style(CInt(value))
                owner.Cell.Style.Border.OutsideBorder = Border.Style(CInt(value))
            End Set
        End Property
    End Class

    Public Class Border
        Private ReadOnly owner As Range
        Private ReadOnly edge As XlBordersIndex

        Friend Sub New(ByVal range As Range, ByVal index As XlBordersIndex)
            owner = range
            edge = index
        End Sub

        Friend Shared Function Style(ByVal weight As Integer) As XLBorderStyleValues
            Select Case weight
                Case XlBorderWeight.xlHairline : Return XLBorderStyleValues.Hair
                Case XlBorderWeight.xlMedium : Return XLBorderStyleValues.Medium
                Case XlBorderWeight.xlThick : Return XLBorderStyleValues.Thick
                Case Else : Return XLBorderStyleValues.Thin
            End Select
        End Function

        Public WriteOnly Property Weight As Object
            Set(ByVal value As Object)
                Dim border = owner.Cell.Style.Border
                Select Case edge
                    Case XlBordersIndex.xlEdgeLeft : border.LeftBorder = Style(CInt(value))
                    Case XlBordersIndex.xlEdgeTop : border.TopBorder = Style(CInt(value))
                    Case XlBordersIndex.xlEdgeBottom : border.BottomBorder = Style(CInt(value))
                    Case XlBordersIndex.xlEdgeRight : border.RightBorder = Style(CInt(value))
                End Select
            End Set
        End Property
    End Class

End Namespace
