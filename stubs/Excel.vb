' Stand-in for Microsoft Excel automation (Microsoft.Office.Interop.Excel), which is not to be had
' here. CreateObject("Excel.Application") makes the Application class below through its ProgId.
' The sheet keeps the cells written to it; when the application is made visible, the filled rows of
' its sheets are printed to standard output, one line a row, cells separated by tabs.

Namespace Microsoft.Office.Interop.Excel

    Public Enum XlWindowState
        xlMaximized = -4137
    End Enum

    <System.Runtime.InteropServices.ProgId("Excel.Application")>
    Public Class Application
        Private ReadOnly books As New Workbooks(Me)
        Private shown As Boolean

        Public ReadOnly Property Workbooks As Workbooks
            Get
                Return books
            End Get
        End Property

        ''' <summary>
        ''' Only stored in this stub: setting it changes no window, unlike Excel, where it sets the
        ''' state of the application window.
        ''' </summary>
        Public Property WindowState As XlWindowState

        Public Property Visible As Boolean
            Get
                Return shown
            End Get
            Set(ByVal value As Boolean)
                If value AndAlso Not shown Then
                    For Each book As Workbook In books.Items
                        For Each sheet As Worksheet In book.Worksheets.Items
                            sheet.Print(Console.Out)
                        Next
                    Next
                    Console.Out.Flush()
                End If
                shown = value
            End Set
        End Property
    End Class

    Public Class Workbooks
        Private ReadOnly app As Application
        Friend ReadOnly Items As New List(Of Workbook)

        Friend Sub New(ByVal app As Application)
            Me.app = app
        End Sub

        Public Function Add() As Workbook
            Dim book As New Workbook(app)
            Items.Add(book)
            Return book
        End Function
    End Class

    Public Class Workbook
        Private ReadOnly sheets As Sheets

        Friend Sub New(ByVal app As Application)
            sheets = New Sheets(app)
        End Sub

        Public ReadOnly Property Worksheets As Sheets
            Get
                Return sheets
            End Get
        End Property
    End Class

    Public Class Sheets
        Friend ReadOnly Items As New List(Of Worksheet)

        Friend Sub New(ByVal app As Application)
            Items.Add(New Worksheet(app))
        End Sub

        ''' <summary>Sheets are numbered from 1, as in Excel.</summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As Worksheet
            Get
                Return Items(index - 1)
            End Get
        End Property
    End Class

    Public Class Worksheet
        Private ReadOnly app As Application
        Private ReadOnly range As New Range()

        Friend Sub New(ByVal app As Application)
            Me.app = app
        End Sub

        Public ReadOnly Property Application As Application
            Get
                Return app
            End Get
        End Property

        Public ReadOnly Property Cells As Range
            Get
                Return range
            End Get
        End Property

        Friend Sub Print(ByVal output As IO.TextWriter)
            Dim rows As New SortedDictionary(Of Integer, SortedDictionary(Of Integer, Object))
            For Each cell As KeyValuePair(Of Point, Object) In range.Values
                If Not rows.ContainsKey(cell.Key.Y) Then rows(cell.Key.Y) = New SortedDictionary(Of Integer, Object)
                rows(cell.Key.Y)(cell.Key.X) = cell.Value
            Next
            For Each row As SortedDictionary(Of Integer, Object) In rows.Values
                Dim line As New Text.StringBuilder()
                For column As Integer = 1 To row.Keys.Max()
                    If column > 1 Then line.Append(vbTab)
                    If row.ContainsKey(column) Then line.Append(Convert.ToString(row(column)))
                Next
                output.WriteLine(line.ToString())
            Next
        End Sub
    End Class

    Public Class Range
        ''' <summary>Cell values by (column, row).</summary>
        Friend ReadOnly Values As New Dictionary(Of Point, Object)

        ''' <summary>
        ''' Reading a cell gives the stored value, or Nothing for a cell never written, where Excel
        ''' gives a Range object for that cell instead.
        ''' </summary>
        Default Public Property Item(ByVal row As Integer, ByVal column As Integer) As Object
            Get
                Dim value As Object = Nothing
                Values.TryGetValue(New Point(column, row), value)
                Return value
            End Get
            Set(ByVal value As Object)
                Values(New Point(column, row)) = value
            End Set
        End Property
    End Class

End Namespace
