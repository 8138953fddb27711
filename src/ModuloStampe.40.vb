' Copies the range A1:J29 into a new sheet added after the last one, then resets that sheet's page
' setup for printing. It clears print titles, the print area and every header and footer,
' including the even-page and first-page variants. It sets fixed margins and prints at 75% without
' headings or gridlines. Every step after the paste targets ActiveSheet, so it relies on
' Sheets.Add leaving the new sheet active.
Partial Module ModuloStampe
    Public Sub formattaFoglio()
        ' Copy works on the current Selection, so the range is selected first on whichever sheet
        ' is active when this runs.
        xls.Range("A1:J29").Select()
        xls.Selection.Copy()        'seleziono area stampa
        xls.Sheets.Add(After:=xls.Sheets(xls.Sheets.Count))     'creo foglio copia
        xls.ActiveSheet.Paste()
        xls.Application.CutCopyMode = False
        'vario impostazioni di pagina
        With xls.ActiveSheet.PageSetup
            .PrintTitleRows = ""
            .PrintTitleColumns = ""
        End With
        xls.ActiveSheet.PageSetup.PrintArea = ""
        'vario impostazioni di margini
        With xls.ActiveSheet.PageSetup
            .LeftHeader = ""
            .CenterHeader = ""
            .RightHeader = ""
            .LeftFooter = ""
            .CenterFooter = ""
            .RightFooter = ""
            ' Margins are stored in points, so inches are converted: 0.7 becomes 50.4, 0.75
            ' becomes 54 and 0.3 becomes 21.6.
            .LeftMargin = xls.Application.InchesToPoints(0.7)
            .RightMargin = xls.Application.InchesToPoints(0.7)
            .TopMargin = xls.Application.InchesToPoints(0.75)
            .BottomMargin = xls.Application.InchesToPoints(0.75)
            .HeaderMargin = xls.Application.InchesToPoints(0.3)
            .FooterMargin = xls.Application.InchesToPoints(0.3)
        End With
        'vario impostazioni foglio
        With xls.ActiveSheet.PageSetup
            .PrintHeadings = False
            .PrintGridlines = False
            .CenterHorizontally = False
            .CenterVertically = False
            .Orientation = 1 ' portrait; xlPortrait is never set to it
            .Draft = False
            .BlackAndWhite = False
            .Zoom = 75
        End With
        'vario impostazioni testatePiede
        With xls.ActiveSheet.PageSetup
            .OddAndEvenPagesHeaderFooter = False
            .DifferentFirstPageHeaderFooter = False
            .ScaleWithDocHeaderFooter = True
            .AlignMarginsHeaderFooter = True
        End With
        With xls.ActiveSheet.PageSetup
            ' Even-page and first-page texts are blanked even though both options are off, so no
            ' text stays stored for them.
            .EvenPage.LeftHeader.Text = ""
            .EvenPage.CenterHeader.Text = ""
            .EvenPage.RightHeader.Text = ""
            .EvenPage.LeftFooter.Text = ""
            .EvenPage.CenterFooter.Text = ""
            .EvenPage.RightFooter.Text = ""
        End With
        With xls.ActiveSheet.PageSetup
            .FirstPage.LeftHeader.Text = ""
            .FirstPage.CenterHeader.Text = ""
            .FirstPage.RightHeader.Text = ""
            .FirstPage.LeftFooter.Text = ""
            .FirstPage.CenterFooter.Text = ""
            .FirstPage.RightFooter.Text = ""
        End With
    End Sub
End Module
