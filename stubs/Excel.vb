' Stand-in for Microsoft Excel ("Excel.Application", driven through COM automation), a host program that can't be had here.
' CreateObject("Excel.Application") makes it: Mono's CreateObject looks for a class of the program with that ProgId.
' Only the members the print modules (src/ModuloStampe*.vb) call, late-bound. It keeps the cells the code writes; the
' page layout members (PageSetup, fonts, widths, alignment...) are kept as plain values and change nothing.
' Outputs are plain text made from the cells the code wrote, one line per sheet row (cells separated by tabs), under a
' heading line "=== <workbook> - <sheet> ===" that also names the pictures on the sheet; a sheet with no cells gives none:
' - PrintOut (the printer) writes the selected sheet as a page "NNNN <workbook> <sheet>.txt" in the print folder
'   "Stampati" beside the template (<percorso>\Stampe\Stampati\);
' - ExportAsFixedFormat (PDF) and SaveAs write every sheet of the workbook to the file name the code gives.
' A template (.xls) is a text file listing its sheet names, one per line (an empty file holds one sheet, Foglio1).

<System.Runtime.InteropServices.ProgId("Excel.Application")>
Public Class ExcelApplication
    Public Visible, DisplayAlerts, CutCopyMode As Object
    Public ReadOnly Workbooks As New ExcelWorkbooks(Me)
    Public ActiveWorkbook As ExcelWorkbook
    Friend Appunti As ExcelRange

    Public ReadOnly Property Application As ExcelApplication
        Get
            Return Me
        End Get
    End Property
    Public ReadOnly Property ActiveSheet As ExcelWorksheet
        Get
            Return ActiveWorkbook.ActiveSheet
        End Get
    End Property
    Public ReadOnly Property Sheets As ExcelSheets
        Get
            Return ActiveWorkbook.Sheets
        End Get
    End Property
    Public ReadOnly Property Selection As ExcelRange
        Get
            Return ActiveSheet.Sel
        End Get
    End Property
    Public ReadOnly Property ActiveCell As ExcelRange
        Get
            Return New ExcelRange(ActiveSheet, Selection.R1, Selection.C1, Selection.R1, Selection.C1)
        End Get
    End Property
    Public ReadOnly Property ActiveWindow As ExcelWindow
        Get
            Return New ExcelWindow With {.App = Me}
        End Get
    End Property
    Public Function Cells(r As Object, c As Object) As ExcelRange
        Return ActiveSheet.Cells(r, c)
    End Function
    Public Function Range(indirizzo As Object) As ExcelRange
        Return ActiveSheet.Range(indirizzo)
    End Function
    Public Function Rows(righe As Object) As ExcelRange
        Return ActiveSheet.Rows(righe)
    End Function
    Public Function Columns(colonne As Object) As ExcelRange
        Return ActiveSheet.Columns(colonne)
    End Function
    Public Function InchesToPoints(pollici As Object) As Double
        Return CDbl(pollici) * 72
    End Function
    Public Sub Quit()
        Workbooks.Lista.Clear()
        ActiveWorkbook = Nothing
    End Sub
End Class

Public Class ExcelWorkbooks
    Friend ReadOnly App As ExcelApplication
    Friend ReadOnly Lista As New List(Of ExcelWorkbook)
    Friend Sub New(app As ExcelApplication)
        Me.App = app
    End Sub
    ' By index, by name or (unlike Excel) by the full path the code opened it with.
    Default Public ReadOnly Property Item(chiave As Object) As ExcelWorkbook
        Get
            If IsNumeric(chiave) Then Return Lista(CInt(chiave) - 1)
            Return Lista.First(Function(w) String.Equals(w.FullName, CStr(chiave), StringComparison.OrdinalIgnoreCase) OrElse String.Equals(w.Name, CStr(chiave), StringComparison.OrdinalIgnoreCase))
        End Get
    End Property
    ' Fails as Excel does when the file is missing.
    Public Function Open(Filename As Object) As ExcelWorkbook
        If Not IO.File.Exists(CStr(Filename)) Then Throw New IO.FileNotFoundException("Impossibile trovare '" & CStr(Filename) & "'.", CStr(Filename))
        Dim wb As New ExcelWorkbook With {.App = App, .FullName = CStr(Filename)}
        For Each nome As String In IO.File.ReadAllLines(CStr(Filename)).Select(Function(l) l.Trim()).Where(Function(l) l <> "").DefaultIfEmpty("Foglio1")
            wb.Sheets.Lista.Add(New ExcelWorksheet(wb, nome))
        Next
        wb.ActiveSheet = wb.Sheets.Lista(0)
        Lista.Add(wb)
        App.ActiveWorkbook = wb
        Return wb
    End Function
End Class

Public Class ExcelWorkbook
    Friend App As ExcelApplication
    Public FullName As String
    Public ActiveSheet As ExcelWorksheet
    Public ReadOnly Sheets As New ExcelSheets(Me)

    Public ReadOnly Property Name As String
        Get
            Return IO.Path.GetFileName(FullName)
        End Get
    End Property
    Public ReadOnly Property Worksheets As ExcelSheets
        Get
            Return Sheets
        End Get
    End Property
    Public Sub SaveAs(Optional Filename As Object = Nothing, Optional FileFormat As Object = Nothing, Optional Password As Object = Nothing,
                      Optional WriteResPassword As Object = Nothing, Optional ReadOnlyRecommended As Object = Nothing, Optional CreateBackup As Object = Nothing)
        FullName = CStr(Filename) & If(IO.Path.GetExtension(CStr(Filename)) = "", ".xls", "")
        IO.File.WriteAllText(FullName, Testo(Sheets.Lista))
    End Sub
    Public Sub ExportAsFixedFormat(Optional Type As Object = Nothing, Optional Filename As Object = Nothing, Optional Quality As Object = Nothing,
                                   Optional IncludeDocProperties As Object = Nothing, Optional IgnorePrintAreas As Object = Nothing, Optional OpenAfterPublish As Object = Nothing)
        IO.File.WriteAllText(CStr(Filename) & If(IO.Path.GetExtension(CStr(Filename)) = "", ".pdf", ""), Testo(Sheets.Lista))
    End Sub
    Public Sub Close(Optional SaveChanges As Object = Nothing)
        App.Workbooks.Lista.Remove(Me)
        If App.ActiveWorkbook Is Me Then App.ActiveWorkbook = App.Workbooks.Lista.LastOrDefault()
    End Sub
    Friend Function Testo(fogli As IEnumerable(Of ExcelWorksheet)) As String
        Dim sb As New Text.StringBuilder
        ' A sheet with no cells has nothing to print and gives no page, as in Excel.
        For Each f As ExcelWorksheet In fogli.Where(Function(s) s.Celle.Count > 0)
            Dim immagini As IEnumerable(Of Object) = f.Pictures.File.Concat({f.PageSetup.CenterHeaderPicture.FileName, f.PageSetup.LeftFooterPicture.FileName}.Where(Function(p) p IsNot Nothing AndAlso IO.File.Exists(CStr(p))))
            sb.AppendLine("=== " & Name & " - " & f.Name & " ===" & String.Concat(immagini.Select(Function(p) " [" & IO.Path.GetFileName(CStr(p)) & "]")))
            Dim ultima As Integer = If(f.Celle.Count = 0, 0, f.Celle.Keys.Max(Function(k) k.Item1))
            For r As Integer = 1 To ultima
                sb.AppendLine(f.Riga(r))
            Next
        Next
        Return sb.ToString()
    End Function
End Class

Public Class ExcelSheets
    Friend ReadOnly Libro As ExcelWorkbook
    Friend ReadOnly Lista As New List(Of ExcelWorksheet)
    Friend Sub New(libro As ExcelWorkbook)
        Me.Libro = libro
    End Sub
    Default Public ReadOnly Property Item(chiave As Object) As ExcelWorksheet
        Get
            If IsNumeric(chiave) Then Return Lista(CInt(chiave) - 1)
            Return Lista.First(Function(s) String.Equals(s.Name, CStr(chiave), StringComparison.OrdinalIgnoreCase))
        End Get
    End Property
    Public ReadOnly Property Count As Integer
        Get
            Return Lista.Count
        End Get
    End Property
    ' A new sheet takes the next free "FoglioN" name, as the Italian Excel names it, and becomes the active one.
    Public Function Add(Optional Before As Object = Nothing, Optional After As Object = Nothing) As ExcelWorksheet
        Dim n As Integer = 1 + Lista.Select(Function(s) If(s.Name.StartsWith("Foglio") AndAlso IsNumeric(s.Name.Substring(6)), CInt(s.Name.Substring(6)), 0)).DefaultIfEmpty(0).Max()
        Dim nuovo As New ExcelWorksheet(Libro, "Foglio" & n)
        Lista.Insert(If(After IsNot Nothing, Lista.IndexOf(After) + 1, If(Before IsNot Nothing, Lista.IndexOf(Before), 0)), nuovo)
        nuovo.Select()
        Return nuovo
    End Function
End Class

Public Class ExcelWorksheet
    Friend ReadOnly Libro As ExcelWorkbook
    Public ReadOnly Name As String
    Friend ReadOnly Celle As New Dictionary(Of Tuple(Of Integer, Integer), Object)
    Friend Sel As ExcelRange
    Public ReadOnly PageSetup As New ExcelPageSetup
    Public ReadOnly Pictures As New ExcelPictures
    Friend Function Riga(r As Integer) As String
        Dim ultimaCol As Integer = Celle.Keys.Where(Function(k) k.Item1 = r).Select(Function(k) k.Item2).DefaultIfEmpty(0).Max()
        Return String.Join(vbTab, Enumerable.Range(1, ultimaCol).Select(Function(c) If(Celle.ContainsKey(Tuple.Create(r, c)), CStr(Celle(Tuple.Create(r, c))), "")))
    End Function
    Friend Sub New(libro As ExcelWorkbook, nome As String)
        Me.Libro = libro
        Name = nome
        PageSetup.Application = libro.App
        Sel = New ExcelRange(Me, 1, 1, 1, 1)
    End Sub
    Public Function Cells(r As Object, c As Object) As ExcelRange
        Return New ExcelRange(Me, CInt(r), CInt(c), CInt(r), CInt(c))
    End Function
    Public Function Range(indirizzo As Object) As ExcelRange
        Return New ExcelRange(Me, 1, 1, 1, 1).Range(indirizzo)
    End Function
    Public Function Rows(righe As Object) As ExcelRange
        Dim p As String() = CStr(righe).Split(":"c)
        Return New ExcelRange(Me, CInt(p(0)), 1, CInt(p(p.Length - 1)), 16384)
    End Function
    Public Function Columns(colonne As Object) As ExcelRange
        Dim p As String() = CStr(colonne).Split(":"c)
        Return New ExcelRange(Me, 1, ExcelRange.Colonna(p(0)), 1048576, ExcelRange.Colonna(p(p.Length - 1)))
    End Function
    Public Sub [Select](Optional Replace As Object = Nothing)
        Libro.ActiveSheet = Me
        Libro.App.ActiveWorkbook = Libro
    End Sub
    ' Pastes the cells last copied at the selection's top left cell, blanks included, as Excel does.
    Public Sub Paste(Optional Destination As Object = Nothing, Optional Link As Object = Nothing)
        Dim da As ExcelRange = Libro.App.Appunti, a As ExcelRange = If(Destination, Sel)
        Dim copiate As List(Of KeyValuePair(Of Tuple(Of Integer, Integer), Object)) = da.Foglio.Celle.Where(Function(k) da.Contiene(k.Key)).ToList()
        Dim dove As New ExcelRange(Me, a.R1, a.C1, a.R1 + da.R2 - da.R1, a.C1 + da.C2 - da.C1)
        dove.ClearContents()
        For Each k As KeyValuePair(Of Tuple(Of Integer, Integer), Object) In copiate
            Celle(Tuple.Create(k.Key.Item1 - da.R1 + a.R1, k.Key.Item2 - da.C1 + a.C1)) = k.Value
        Next
        Sel = dove
    End Sub
End Class

Public Class ExcelRange
    Friend ReadOnly Foglio As ExcelWorksheet
    Friend ReadOnly R1, C1, R2, C2 As Integer
    Public Top, Left, Height, Width, RowHeight, ColumnWidth, NumberFormat, HorizontalAlignment, VerticalAlignment, WrapText,
           Orientation, AddIndent, IndentLevel, ShrinkToFit, ReadingOrder, MergeCells As Object
    Public ReadOnly Font As New ExcelFont
    Friend Sub New(foglio As ExcelWorksheet, r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer)
        Me.Foglio = foglio : Me.R1 = r1 : Me.C1 = c1 : Me.R2 = r2 : Me.C2 = c2
    End Sub
    Friend Function Contiene(k As Tuple(Of Integer, Integer)) As Boolean
        Return k.Item1 >= R1 AndAlso k.Item1 <= R2 AndAlso k.Item2 >= C1 AndAlso k.Item2 <= C2
    End Function
    Friend Shared Function Colonna(lettere As String) As Integer
        Colonna = 0
        For Each ch As Char In lettere.Replace("$", "").ToUpperInvariant()
            Colonna = Colonna * 26 + Asc(ch) - 64
        Next
    End Function
    ' "A1", "$A$1:$J$29", relative to this range's top left cell, as Excel's Range.Range.
    Public Function Range(indirizzo As Object) As ExcelRange
        Dim p As List(Of Tuple(Of Integer, Integer)) = CStr(indirizzo).Replace("$", "").Split(":"c).Select(Function(s) Tuple.Create(CInt(s.TrimStart("ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz".ToCharArray())), Colonna(s.TrimEnd("0123456789".ToCharArray())))).ToList()
        Return New ExcelRange(Foglio, R1 - 1 + p(0).Item1, C1 - 1 + p(0).Item2, R1 - 1 + p.Last().Item1, C1 - 1 + p.Last().Item2)
    End Function
    Public Property FormulaR1C1 As Object
        Get
            Dim v As Object = Nothing
            Foglio.Celle.TryGetValue(Tuple.Create(R1, C1), v)
            Return v
        End Get
        Set(value As Object)
            ' A leading apostrophe marks text in Excel and is not shown.
            Foglio.Celle(Tuple.Create(R1, C1)) = If(TypeOf value Is String AndAlso CStr(value).StartsWith("'"), CStr(value).Substring(1), value)
        End Set
    End Property
    Public ReadOnly Property EntireColumn As ExcelRange
        Get
            Return New ExcelRange(Foglio, 1, C1, 1048576, C2)
        End Get
    End Property
    Public Sub [Select]()
        Foglio.Sel = Me
    End Sub
    Public Sub Activate()
        Foglio.Sel = Me
    End Sub
    Public Sub ClearContents()
        For Each k As Tuple(Of Integer, Integer) In Foglio.Celle.Keys.Where(AddressOf Contiene).ToList()
            Foglio.Celle.Remove(k)
        Next
    End Sub
    Public Sub Copy()
        Foglio.Libro.App.Appunti = Me
    End Sub
    Public Sub PasteSpecial(Optional Paste As Object = Nothing, Optional Operation As Object = Nothing, Optional SkipBlanks As Object = Nothing, Optional Transpose As Object = Nothing)
        Foglio.Paste(Me)
    End Sub
    Public Sub Merge()
    End Sub
    Public Sub AutoFit()
    End Sub
End Class

Public Class ExcelFont
    Public Size, Bold, Name As Object
End Class

Public Class ExcelWindow
    Friend App As ExcelApplication
    Public ScrollColumn As Object
    Public ReadOnly Property SelectedSheets As ExcelWindow
        Get
            Return Me
        End Get
    End Property
    ' The printer: the selected sheet becomes a text page in the print folder beside the template.
    Public Sub PrintOut(Optional Copies As Object = Nothing, Optional Collate As Object = Nothing)
        Dim libro As ExcelWorkbook = App.ActiveWorkbook
        Dim cartella As String = IO.Path.Combine(IO.Path.GetDirectoryName(libro.FullName), "Stampati")
        If libro.ActiveSheet.Celle.Count = 0 Then Return
        IO.Directory.CreateDirectory(cartella)
        Dim pagina As String = (IO.Directory.GetFiles(cartella).Length + 1).ToString("0000") & " " & IO.Path.GetFileNameWithoutExtension(libro.Name) & " " & libro.ActiveSheet.Name & ".txt"
        IO.File.WriteAllText(IO.Path.Combine(cartella, pagina), libro.Testo({libro.ActiveSheet}))
    End Sub
    ' Deletes the selected sheet; the next one (or the previous, for the last) becomes active.
    Public Sub Delete()
        Dim fogli As List(Of ExcelWorksheet) = App.ActiveWorkbook.Sheets.Lista, i As Integer = fogli.IndexOf(App.ActiveSheet)
        fogli.RemoveAt(i)
        App.ActiveWorkbook.ActiveSheet = fogli(Math.Min(i, fogli.Count - 1))
    End Sub
End Class

Public Class ExcelPageSetup
    Public Application As ExcelApplication
    Public LeftHeader, CenterHeader, RightHeader, LeftFooter, CenterFooter, RightFooter, LeftMargin, RightMargin, TopMargin,
           BottomMargin, HeaderMargin, FooterMargin, PrintHeadings, PrintGridlines, PrintComments, PrintQuality, CenterHorizontally,
           CenterVertically, Orientation, Draft, PaperSize, FirstPageNumber, Order, BlackAndWhite, Zoom, PrintErrors,
           OddAndEvenPagesHeaderFooter, DifferentFirstPageHeaderFooter, ScaleWithDocHeaderFooter, AlignMarginsHeaderFooter,
           FitToPagesWide, FitToPagesTall, PrintArea, PrintTitleRows, PrintTitleColumns As Object
    Public ReadOnly CenterHeaderPicture As New ExcelGraphic, LeftFooterPicture As New ExcelGraphic
    Public ReadOnly EvenPage As New ExcelPage, FirstPage As New ExcelPage
End Class

Public Class ExcelGraphic
    Public FileName As Object
End Class

Public Class ExcelPage
    Public ReadOnly LeftHeader As New ExcelHeaderFooter, CenterHeader As New ExcelHeaderFooter, RightHeader As New ExcelHeaderFooter,
                    LeftFooter As New ExcelHeaderFooter, CenterFooter As New ExcelHeaderFooter, RightFooter As New ExcelHeaderFooter
End Class

Public Class ExcelHeaderFooter
    Public Text As Object
End Class

' ActiveSheet.Pictures: Insert fails as Excel does when the picture file is missing; Top/Left/Height/Width are plain values.
Public Class ExcelPictures
    Friend ReadOnly File As New List(Of Object)
    Public Top, Left, Height, Width As Object
    Public Function Insert(Filename As Object) As ExcelPictures
        If Not IO.File.Exists(CStr(Filename)) Then Throw New IO.FileNotFoundException("Impossibile ottenere la proprietà Insert della classe Pictures.", CStr(Filename))
        File.Add(Filename)
        Return Me
    End Function
    Public Sub [Select]()
    End Sub
End Class
