' Stand-in for Microsoft Excel's automation classes (Excel.ApplicationClass), which need COM and
' Excel. It keeps the workbook in memory, with the members that cSAArrows.ExportListViewToExcel
' calls, and prints each value written into a cell to standard output as sheet!address=value.
Namespace Global.Excel

    Public Class ApplicationClass
        Public Property Visible As Boolean
        Public ReadOnly Property Workbooks As New Workbooks(Me)
        Public Property Selection As Range
        Friend ActiveSheet As Worksheet

        Public ReadOnly Property Worksheets(ByVal index As Integer) As Worksheet
            Get
                ' Always reads the first workbook, where Excel's Worksheets follows the active
                ' workbook.
                Return Workbooks(1).Sheets(index - 1)
            End Get
        End Property

        Public ReadOnly Property Sheets(ByVal index As Integer) As Worksheet
            Get
                Return Worksheets(index)
            End Get
        End Property

        Public Function Range(ByVal address As String) As Range
            Return New Range(Me, ActiveSheet, address)
        End Function

        Public Function Rows(ByVal address As String) As Range
            Return Range(address)
        End Function

        Public ReadOnly Property Cells As Range
            Get
                ' The address here is empty, so every write through Cells lands on one shared
                ' stored value; Excel's Cells covers every cell of the active sheet.
                Return Range("")
            End Get
        End Property
    End Class

    Public Class Workbooks
        Private ReadOnly app As ApplicationClass
        Private ReadOnly books As New List(Of Workbook)

        Friend Sub New(ByVal app As ApplicationClass)
            Me.app = app
        End Sub

        Public Function Add() As Workbook
            Dim book As New Workbook
            book.Sheets.Add(New Worksheet(app, "Sheet1"))
            books.Add(book)
            app.ActiveSheet = book.Sheets(0)
            Return book
        End Function

        Default Public ReadOnly Property Item(ByVal index As Integer) As Workbook
            Get
                Return books(index - 1)
            End Get
        End Property
    End Class

    Public Class Workbook
        Friend ReadOnly Sheets As New List(Of Worksheet)
        Private ReadOnly palette As New Dictionary(Of Integer, Integer)

        Public Property Colors(ByVal index As Integer) As Integer
            Get
                ' An index that was never set throws KeyNotFoundException, where Excel gives its
                ' default palette colour for 1 to 56.
                Return palette(index)
            End Get
            Set(ByVal value As Integer)
                palette(index) = value
            End Set
        End Property
    End Class

    Public Class Worksheet
        Private ReadOnly app As ApplicationClass
        Public Property Name As String
        Friend ReadOnly Values As New Dictionary(Of String, Object)

        Friend Sub New(ByVal app As ApplicationClass, ByVal name As String)
            Me.app = app
            Me.Name = name
        End Sub

        Public Sub [Select]()
            app.ActiveSheet = Me
        End Sub
    End Class

    Public Class Range
        Private ReadOnly app As ApplicationClass
        Private ReadOnly sheet As Worksheet
        Private ReadOnly address As String
        Public ReadOnly Property Font As New Font
        Public ReadOnly Property Interior As New Interior

        Friend Sub New(ByVal app As ApplicationClass, ByVal sheet As Worksheet, ByVal address As String)
            Me.app = app
            Me.sheet = sheet
            Me.address = address.ToUpperInvariant()
        End Sub

        Public Property Value As Object
            Get
                Dim v As Object = Nothing
                sheet.Values.TryGetValue(address, v)
                Return v
            End Get
            Set(ByVal v As Object)
                sheet.Values(address) = v
                Console.WriteLine(sheet.Name & "!" & address & "=" & Convert.ToString(v))
            End Set
        End Property

        Public ReadOnly Property EntireColumn As Range
            Get
                ' Returns the same range, not the whole column as in Excel; AutoFit below does
                ' nothing.
                Return Me
            End Get
        End Property

        Public Function Range(ByVal address As String) As Range
            Return New Range(app, sheet, address)
        End Function

        Public Sub [Select]()
            app.Selection = Me
        End Sub

        Public Sub AutoFit()
        End Sub
    End Class

    Public Class Font
        Inherits Interior
        Public Property Name As String
        Public Property Size As Object
    End Class

    Public Class Interior
        Private index As Object

        ' Like Excel, a colour index that is not a number is refused.
        Public Property ColorIndex As Object
            Get
                Return index
            End Get
            Set(ByVal value As Object)
                If Not IsNumeric(value) Then Throw New ArgumentException("Unable to set the ColorIndex property")
                index = value
            End Set
        End Property
    End Class

End Namespace
