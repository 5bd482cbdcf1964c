' Stand-in for Excel's interop (Microsoft.Office.Interop.Excel): there is no Excel or COM here.
' It holds only the members that the export calls, and while its Excel is visible it writes each
' change to standard output: a cell's value, a range's format or alignment, a sheet's new name.
' It is compiled into the program off Windows only (see part.vbproj).
Namespace Global.Microsoft.Office.Interop.Excel

    Public Enum XlHAlign
        xlHAlignCenter = -4108
    End Enum

    Public Class Application
        Public Property Visible As Boolean
        Public ReadOnly Property Sheets As New Sheets(Me)
        Public ReadOnly Property Workbooks As New Workbooks(Me)

        Public ReadOnly Property Application As Application
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property Worksheets As Sheets
            Get
                Return Sheets
            End Get
        End Property

        Friend Sub Show(change As String)
            If Visible Then Console.WriteLine(change)
        End Sub
    End Class

    Public Class Workbooks
        Private ReadOnly Excel As Application

        Friend Sub New(excel As Application)
            Me.Excel = excel
        End Sub

        ' A new workbook starts with one sheet.
        Public Sub Add()
            ' Here the sheet joins the one list kept by Application; Excel instead opens a
            ' separate workbook with its own sheets.
            Excel.Sheets.Add()
        End Sub
    End Class

    Public Class Sheets
        Private ReadOnly Excel As Application
        Private ReadOnly List As New List(Of Worksheet)

        Friend Sub New(excel As Application)
            Me.Excel = excel
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As Object
            Get
                Return List(index - 1)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        ' Without After, the new sheet goes first.
        Public Function Add(Optional Before As Object = Nothing, Optional After As Object = Nothing) As Worksheet
            Dim sheet As New Worksheet(Excel, "Sheet" & (List.Count + 1))
            ' Before is ignored: the sheet goes right after After, or first when After is missing,
            ' whereas Excel puts a sheet given neither argument before the active sheet.
            List.Insert(List.IndexOf(After) + 1, sheet)
            Return sheet
        End Function
    End Class

    Public Class Worksheet
        Friend ReadOnly Excel As Application
        Private SheetName As String

        Friend Sub New(excel As Application, name As String)
            Me.Excel = excel
            SheetName = name
        End Sub

        Public Property Name As String
            Get
                Return SheetName
            End Get
            Set(value As String)
                Excel.Show(SheetName & " -> " & value)
                SheetName = value
            End Set
        End Property

        Public ReadOnly Property Cells As New Cells(Me)

        Public ReadOnly Property Range(address As String) As Range
            Get
                Return New Range(Me, address)
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                Return New Range(Me, "A:XFD")
            End Get
        End Property

        ''' <summary>
        ''' Does nothing here; in Excel it activates the sheet.
        ''' </summary>
        Public Sub [Select]()
        End Sub
    End Class

    Public Class Cells
        Private ReadOnly Sheet As Worksheet

        Friend Sub New(sheet As Worksheet)
            Me.Sheet = sheet
        End Sub

        Default Public ReadOnly Property Item(row As Integer, column As Integer) As Range
            Get
                Return New Range(Sheet, "R" & row & "C" & column)
            End Get
        End Property
    End Class

    Public Class Range
        Private ReadOnly Sheet As Worksheet
        Private ReadOnly Address As String

        Friend Sub New(sheet As Worksheet, address As String)
            Me.Sheet = sheet
            Me.Address = address
        End Sub

        Public WriteOnly Property Value As Object
            Set(value As Object)
                Sheet.Excel.Show(Sheet.Name & "!" & Address & " = " & value)
            End Set
        End Property

        Public WriteOnly Property NumberFormat As String
            Set(value As String)
                Sheet.Excel.Show(Sheet.Name & "!" & Address & " NumberFormat = " & value)
            End Set
        End Property

        Public WriteOnly Property HorizontalAlignment As XlHAlign
            Set(value As XlHAlign)
                Sheet.Excel.Show(Sheet.Name & "!" & Address & " HorizontalAlignment = " & value.ToString)
            End Set
        End Property

        Public Sub AutoFit()
        End Sub
    End Class
End Namespace
