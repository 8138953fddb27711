' Tallies the membership cards issued in a year against numbered card blocks and shows the result
' on the form. ControlloTessere reads the year's cards from the tessere table and places each card
' number in the block whose range holds it. It keeps the highest number used per block and then
' calls scrivelab. scrivelab shows six blocks with first, last, used and remaining counts, and
' totals the cost of used cards and of whole blocks against impvers. Entering a block number in
' TextBox20 loads that block's TessereAffiliazione record into the text boxes.
Imports System.Data.OleDb

Partial Public Class GestTessAff
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox

	Public Sub ControlloTessere()
		nr = Val(TextBox1.Text)
		gx = 0
		G = 0
		ConnessioneS.Close()
		nr = Val(TextBox1.Text)
		If nr > 6 Then
			dfbl = nr - 6
		End If
		' Only slots 1 to 6 are zeroed, so values for higher blocks carry over from a previous
		' run.
		For m As Integer = 1 To 6
			NumTesseraFIN(m) = 0
			NumTesseraINI(m) = 0
			TessCons(m) = 0
		Next
		Passo = 0
		lini = 1
		lfin = 1
		G = 0
		nb = 0
		TesAss = 0
		' CInt throws if TextBox8 is not a whole number; the year is then compared as quoted text.
		AnnoR = CInt(TextBox8.Text)
		Dim strSQL As String = "SELECT * From tessere Where tessere.AnnoTessera='" & AnnoR & "'"
		Dim cmd As New OleDbCommand(strSQL)
		' Closing first keeps Open from failing on a connection left open.
		ConnessioneS.Close()
		ConnessioneS.Open()
		cmd.Connection = ConnessioneS
		rst = cmd.ExecuteReader
		Do While rst.Read
			CodSoc = rst("CodiceTesSocio")
			annotessera = rst("AnnoTessera")
			DataRinn = rst("DataRinnovoTes")
			NumTessAff = rst("TesseraAff")
			AttivPisc = rst("AttPiscina")
			AttivPale = rst("AttPalestra")
			AttivBallo = rst("AttBallo")
			AttivBGrup = rst("Attballigru")
			AttivGinn = rst("AttGinnastica")
			' Cards marked PROPOSTA, NO, - or empty are neither counted nor placed.
			If NumTessAff = "PROPOSTA" Then
			ElseIf NumTessAff = "NO" Or NumTessAff = "PROPOSTA" Or NumTessAff = "-" Or NumTessAff = "" Then
			Else
				TesAss = TesAss + 1
				' Blocks are tried in order and a card stops at the first block whose range Blc(k)
				' to Blc(k)+NTB(k)-1 holds it. Example: with Blc(1)=1, NTB(1)=50, Blc(2)=51 and
				' NTB(2)=50, card 75 fails k=1 (75 > 50) and lands in block 2, which gets start 51
				' and highest 75.
				For k As Object = 1 To nr
					G = k
					If Val(NumTessAff) <= Val(Blc(k)) + Val(NTB(k) - 1) Then
						' The start is set whenever the card is at or below the block's end, even
						' if it lies before the block's start.
						NumTesseraINI(k) = Blc(k)
						If Val(NumTessAff) >= Val(Blc(k)) And Val(NumTessAff) <= Val(Blc(k)) + (Val(NTB(k)) - 1) Then
							If Val(NumTessAff) > NumTesseraFIN(k) Then NumTesseraFIN(k) = NumTessAff
							Exit For
						End If
					End If
				Next
			End If
			' G is the last block index tried and is not reset per card, so nb ends one below the
			' highest block index reached.
			If nb < G Then nb = G - 1
		Loop
		ConnessioneS.Close()
		Label9.Text = TesAss
		scrivelab()
	End Sub

	Public Sub scrivelab()
		Dim TessRi(100) As Object
		Passo = 0
		G = 0
		dfblv = 0

		Label87.Text = 0

		' When nb is 0, no card went past block 1, so blocks 1 to 6 are shown.
		If nb = 0 Then
			Label62.Text = "Blocco 1"
			Label66.Text = nbl(1)


			Label63.Text = "Blocco 2"
			Label67.Text = nbl(2)
			Label28.Text = "Blocco 3"
			Label68.Text = nbl(3)
			Label29.Text = "Blocco 4"
			Label69.Text = nbl(4)
			Label30.Text = "Blocco 5"
			Label70.Text = nbl(5)
			Label31.Text = "Blocco 6"
			Label71.Text = nbl(6)
		Else
			If provenienza = "SCORRE" Then
				nb = nb
			Else
				' Outside scrolling, nb becomes the highest block index and the window ends there:
				' highest block 9 gives nb 8, then 9, then dfblv 3, showing blocks 4 to 9.
				If nb > 0 Then nb = nb + 1
			End If

			dfblv = nb - 6

			If dfblv < 0 Then dfblv = 0

			Label62.Text = "Blocco " & 1 + dfblv
			Label66.Text = nbl(1 + dfblv)


			Label63.Text = "Blocco " & 2 + dfblv
			Label67.Text = nbl(2 + dfblv)
			Label28.Text = "Blocco " & 3 + dfblv
			Label68.Text = nbl(3 + dfblv)
			Label29.Text = "Blocco " & 4 + dfblv
			Label69.Text = nbl(4 + dfblv)
			Label30.Text = "Blocco " & 5 + dfblv
			Label70.Text = nbl(5 + dfblv)
			Label31.Text = "Blocco " & 6 + dfblv
			Label71.Text = nbl(6 + dfblv)

		End If
		' gg maps the shown slot to its block. Labels 10–15 show the first number, 16–21 the last,
		' 22–27 the used count and 81–86 the remaining count.
		For m As Integer = 1 To 6

			Controls("Label" & 9 + m).Text = ""
			Controls("Label" & 15 + m).Text = ""
			Controls("label" & 21 + m).Text = ""
			Controls("label" & 80 + m).Text = ""
			gg = m + dfblv
			TessCons(gg) = 0
			Controls("Label" & 9 + m).Text = NumTesseraINI(gg)
			Controls("Label" & 15 + m).Text = NumTesseraFIN(gg)
			If Val(Controls("Label" & 9 + m).Text) <> 0 Then
				' First 51 and last 75 give 25 used; with nbl 50, 25 remain.
				TessCons(gg) = Val(NumTesseraFIN(gg)) - Val(NumTesseraINI(gg)) + 1
			End If
			If TessCons(gg) < 0 Then TessCons(gg) = 0
			Controls("label" & 21 + m).Text = TessCons(gg)
			TessRi(gg) = nbl(gg) - TessCons(gg)
			Controls("label" & 80 + m).Text = TessRi(gg)
			' Label87 and Passo total only the six shown blocks.
			Label87.Text = Val(Label87.Text) + Val(TessRi(gg))
			Passo = Passo + TessCons(gg)
		Next
		imptesass = 0
		CostTotTes = 0
		' This pass covers every block up to NumeroBloccoU. TessRi has indices 0 to 100, so block
		' indices must stay in that range.
		For k As Object = 1 To NumeroBloccoU
			If Val(NumTesseraFIN(k)) > 0 And Val(NumTesseraINI(k)) > 0 Then
				TessCons(k) = Val(NumTesseraFIN(k)) - Val(NumTesseraINI(k)) + 1
			Else
				TessCons(k) = 0
			End If
			If TessCons(k) < 0 Then TessCons(k) = 0
			TessRi(k) = nbl(k) - TessCons(k)
			' Label32 and Label34 are rewritten on each pass, so they end with the total cost of
			' used cards and that total minus impvers.
			imptesass = imptesass + (Val(TessCons(k)) * CTA(k))
			impres = imptesass - impvers
			cifra = imptesass
			Label32.Text = Format(cifra, "##,##0.00")
			cifra = impres
			Label34.Text = Format(cifra, "##,##0.00")
			' When TextBox6 is positive, whole-block costs (NTB times CTA) add up, and Label59 and
			' ValRes end with impvers minus that sum.
			If Val(TextBox6.Text) > 0 Then
				Label57.Text = 0
				Label59.Text = 0
				CostTotTes = CostTotTes + (Val(NTB(k)) * CTA(k))
				cifra = CostTotTes
				Label57.Text = Format(cifra, "##,##0.00")
				cifra = impvers - CostTotTes
				Label59.Text = Format(cifra, "##,##0.00")
				ValRes = Label59.Text
			End If
		Next
	End Sub

	Private Sub TextBox13_Validated(sender As Object, e As EventArgs) Handles TextBox13.Validated
		cifra = TextBox13.Text
		' Shows the amount with digit grouping and two decimals.
		TextBox13.Text = Format(cifra, "##,##0.00")
	End Sub


	Private Sub TextBox20_Validated(sender As Object, e As EventArgs) Handles TextBox20.Validated
		mov = ""
		AnnoR = CInt(TextBox8.Text)
		nblo = TextBox20.Text

		' A block number above TextBox11's value clears the box, and nothing is loaded.
		If Val(nblo) > Val(TextBox11.Text) Then
			TextBox20.Text = ""
			Exit Sub
		End If

		numtess = Val(TextBox6.Text)
		' OleDb binds each ? by position, so the order of the Add calls matters, not the parameter
		' names.
		Dim strSQL As String = "SELECT * From TessereAffiliazione Where TessereAffiliazione.Anno_Tessera=? and  TessereAffiliazione.Numero_Blocco= ?"
		Dim cmd As New OleDbCommand(strSQL)
		cmd.Parameters.AddWithValue("@AnnoTessera", CStr(AnnoR))
		cmd.Parameters.AddWithValue("@NumeroBlocco", CStr(nblo))
		' Connessione must be closed on entry, since opening an open connection throws.
		Connessione.Open()
		cmd.Connection = Connessione
		rst = cmd.ExecuteReader
		' Each matching row overwrites the boxes, so the last row wins; with no match the boxes
		' keep their values.
		Do While rst.Read
			DataRitiro = rst("Data_Ritiro")
			NumeroBlocco = rst("Numero_Blocco")
			AnnoTesseramento = rst("Anno_Tessera")
			NumeroTessere = rst("Numero_Tessere")
			NumeroInizio = rst("Numero_Inizio")
			NumeroFine = rst("Numero_Fine")
			CostTessAff = rst("Costo_Tessera")
			CostoTotaleTessera = rst("Costotot_tessera")
			DatMagCost = rst("DataMaggCosto")
			ImpMag = rst("ImportoMagg")
			ImpDetr = rst("ImportoDetraz")
			ImpPremio = rst.Item("ImportoPremio")
			TextBox2.Text = DataRitiro
			If mov = "P" Then numtess = numtess + Val(NumeroTessere)
			If mov = "N" Then numtess = numtess - Val(TextBox5.Text)
			TextBox1.Text = NumeroBlocco
			TextBox3.Text = NumeroInizio
			TextBox4.Text = NumeroFine
			TextBox5.Text = NumeroTessere
			TextBox6.Text = numtess
			TextBox14.Text = CostTessAff
			TextBox17.Text = CostoTotaleTessera
			TextBox18.Text = DatMagCost
			TextBox19.Text = ImpMag
		Loop
		Connessione.Close()

	End Sub


End Class
