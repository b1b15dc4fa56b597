Option Strict Off
Option Explicit On 
''' <summary>
''' Fills DRP_Fenberix with pressure loss and uncertainties per model and per 10 % flow step.
''' </summary>
Module Fenberix
	'=======================================================================
	'Rechenvariablen FENBERIX
	'U_70000 Berechnung_K-Faktor_Durchflußbeiwert_3-FENBERIX-Modelllösch
	'=======================================================================
	'-----------------------------------------------------------------------
	'Aufruf für RC3081
	'Aufruf in U_81200-Druckverlust
	'FenberixModellarray(x, y)
	'x = Anzahl Modelle Fenberix
	'y = Druckverlustarray x =0-10% y=10-100% y stündlich
	'Eingabewerte:
	'Qfak%
	'Ergebniss:
	'QV - Volumenstrom % des maximalen Volumenstromes
	'QV100 - Volumenstrom bei 100% Füllung
	'd1 - Durchmesser Rohr in m
	'V2 - Geschwindigkeit m/s
	'Re - Reynoldszahl
	'Lambda1 - Rohrreibungsbeiwert
	'Lambda2 - Rohrreibungsbeiwert
	'p2_fl - Druckverlust bei Flüssigkeit
	'p2_gas - Druckverlust bei Gas
	'Fpmg - Gesamtmeßfehler bei Gas in %
	'Fpmf - Gesamtmeßfehler bei Flüssigkeit in %
	'Fpvf - Gesamtmeßfehler bei Flüssigkeitvolumenstrom in %
	'Famg - Gesamturunsicherheit bei Gas in %
	'Famf - Gesamturunsicherheit bei Flüssigkeit in %
	'Favf - Gesamturunsicherheit bei Flüssigkeit in %
	'K_50mPas - Durchflußbeiwert bei Flüssigkeit K25 bei 50mPaS
	'K_flüssigkeit - Durchflußbeiwert bei Flüssigkeit K25 bei eingegebener flüsssigkeitsviskosizät
	'-----------------------------------------------------------------------

	Public Sub RM_Berechne_Modell(ByVal Modell_ID As Integer)

		' The filter stays set on the shared view after this sub returns.
		Dataview_FENBERIX_Modelle.RowFilter = "ID = " & Modell_ID.ToString
		' Execution stops after the message.
		If Dataview_FENBERIX_Modelle.Count = 0 Then MsgBox("Fehler kein Datensatz zu ID:" & Modell_ID.ToString) : Exit Sub

		Dim p2_fl As Double 'max p2
		Dim lfd_nr As Integer
		Dim i As Integer
		' The filter is on ID, so lfd_nr equals Modell_ID. Each model writes its own row of
		' DRP_Fenberix, with columns 1 to 10 for 10 % to 100 %, overwriting the previous run.
		lfd_nr = CInt(Dataview_FENBERIX_Modelle.Item(0).Row("ID"))
		For i = 1 To 10 'Variation in 10%-Schritt 1=10%,2=20% etc.)

			' With more than one matching row the slot is not loaded, and the calculation below
			' works on what the slot already holds.
			If Dataview_FENBERIX_Modelle.Count = 1 Then 'Übergabe der Werte aus Tabelle FENBERIX_Modelle_alt in Variablen
				With DRP_Fenberix(lfd_nr, i)
					.di = CDbl(Dataview_FENBERIX_Modelle.Item(0).Row("Innendurchmesser"))
					.A = CDbl(Dataview_FENBERIX_Modelle.Item(0).Row("Koeffizienten A"))
					.B = CDbl(Dataview_FENBERIX_Modelle.Item(0).Row("Koeffizienten B"))
					.C = CDbl(Dataview_FENBERIX_Modelle.Item(0).Row("Koeffizienten C"))
					.Qmax = CDbl(Dataview_FENBERIX_Modelle.Item(0).Row("Q_max"))
					.qNom = CDbl(Dataview_FENBERIX_Modelle.Item(0).Row("Q_nom"))
					.Qmin_G = CDbl(Dataview_FENBERIX_Modelle.Item(0).Row("Q_min_G"))
					.Qmin_fl = CDbl(Dataview_FENBERIX_Modelle.Item(0).Row("Q_min_FL"))
					.min_dichte = CDbl(Dataview_FENBERIX_Modelle.Item(0).Row("min_dichte"))
					.max_dichte = CDbl(Dataview_FENBERIX_Modelle.Item(0).Row("max_dichte"))
					.vmax = CDbl(Dataview_FENBERIX_Modelle.Item(0).Row("V_max"))
					.K_Wasser = CDbl(Dataview_FENBERIX_Modelle.Item(0).Row("K (Wasser)"))
					.K_GAS = CDbl(Dataview_FENBERIX_Modelle.Item(0).Row("K (Gas)"))
					.Model_nr = CDbl(Dataview_FENBERIX_Modelle.Item(0).Row("ID"))
					.Modell_Name = CStr(Dataview_FENBERIX_Modelle.Item(0).Row("Modell"))

					.Nullpunkt = CDbl(Dataview_FENBERIX_Modelle.Item(0).Row("Nullpunkt"))
					.Genauigk_Dichte = CDbl(Dataview_FENBERIX_Modelle.Item(0).Row("Genauigk_Dichte"))
					.G_Gas = CDbl(Dataview_FENBERIX_Modelle.Item(0).Row("G_Gas"))
					.G_FL = CDbl(Dataview_FENBERIX_Modelle.Item(0).Row("G_FL"))
					.G_Anal = CDbl(Dataview_FENBERIX_Modelle.Item(0).Row("G_Anal"))

					' This is the same for every step. It is rounded to 6 decimals by rd.
					.QV100 = rd(DRP_Eingabe.Qmax_bezug * DRP_Eingabe.Dichte_bezug, 6) 'max. Variation 70.000.000/Std-3,6-6,23000000000000
					' Example: QV100 = 200 and i = 3 give QV = 60.
					.QV = (.QV100 / 100) * (i * 10)
					' From here on p2_fl holds the flow of this step, not a pressure, and it is
					' the divisor of every uncertainty formula below.
					p2_fl = .QV
					.Proz = i * 10
				End With
			End If

			'Berechnung des Druckverlustes und der Unsicherheiten
			Dim a1_1 As Double '(1)
			Dim re2 As Double
			Dim k_flüssigkeit_ As Double

			With DRP_Fenberix(lfd_nr, i)
				' Example: density 1, di 10 gives 100*π*3.6 = 1131. A flow of 36 then gives v2 =
				' 72/1131, about 0.064.
				a1_1 = DRP_Eingabe.Dichte_bezug * .di * .di * Math.PI * 3.6 'max. Variation 1.058581620000
				' A zero density or diameter gives velocity 0 instead of a division by zero.
				If a1_1 <> 0 Then 'Formelergebniss 5
					.v2 = p2_fl * 2 / a1_1
				Else
					.v2 = 0
				End If

				If DRP_Eingabe.Viskosität_bezug <> 0 Then
					If DRP_Eingabe.Viskosität_bezug <> 0 Then 'Formelergebniss 5
						' Example: v2 0.064, di 10, density 1, viscosity 1 gives Re = 640.
						.Re = .v2 * .di * DRP_Eingabe.Dichte_bezug / DRP_Eingabe.Viskosität_bezug * 1000
					Else
						MsgBox("Fehler Teiler Viskosizätsbezug")
					End If
				Else
					.Re = 0
				End If

				' Viscosity correction C + A/η + B·η, scaled by 0.0001. K_50mPas is the same
				' polynomial at 50.
				re2 = (.C + (.A / DRP_Eingabe.Viskosität_bezug) + (.B * DRP_Eingabe.Viskosität_bezug)) * 0.0001 'Formelergebniss 6.1
				.K_50mPas = (.C + (.A / 50) + (.B * 50)) * 0.0001 'Formelergebniss 6.2


				' Models 1 to 4 scale by K_Wasser, and the 10000 cancels the 0.0001 of the
				' polynomial. Models 5 to 10 use the scaled polynomial as it is. Any other ID
				' leaves K_flüssigkeit as it was in the slot.
				Select Case .Model_nr
					Case 1, 2, 3, 4
						.K_flüssigkeit = .K_Wasser * re2 * 10000
						' Above 50 the value at 50 is used, so K does not vary with viscosity
						' beyond that point.
						If DRP_Eingabe.Viskosität_bezug > 50 Then
							.K_flüssigkeit = .K_Wasser * .K_50mPas * 10000
						End If
					Case 5, 6, 7, 8, 9, 10
						.K_flüssigkeit = re2
						If DRP_Eingabe.Viskosität_bezug > 50 Then
							.K_flüssigkeit = .K_50mPas
						End If
				End Select

				'11.2.5 Druckverlust versus Volumenstrom
				'1. Druckverlust bei Gas
				'Rohrreibungsbeiwert: Formelergebniss 7.1
				'Reynoldszahl bei Wasser: Formelergebniss 7.2
				'Reynoldszahl bei Flüssigkeiten mit einer Viskosität größer als 50 mPa·s: Formelergebniss 7.3

				'Rohrreibungsbeiwert aus der Reynoldszahl bei Wasser ermittelt nach:
				'λ1 =      Formel 7.1
				'oder

				'λ2 =      Formel 7.2

				'1.1.1.2 Optionale Parameter Durchflußbreiwert bei Gas K(Gas)
				'15.5 Beispielsmodell
				'FENBERIX VZAG F10 mit Innendurchmesser = 6.5 mm und dem Durchflußbeiwert K (Wasser) = 29.5 ergibt sich für einen Durchmesser von 5 mm ein Durchflußbeiwert von K (Wasser)(5mm) = 90.5.
				'Für die anderen Modelle erhält man für einen Durchmesser von 7mm einen Durchflußbeiwert von K (Wasser)(7mm) = 20.4
				'oder für einen Durchmesser von 4 mm einen Durchflußbeiwert von K (Wasser)(4mm) = 219.
				If .Re < 10 Then
					' Below Re 10 a fixed value is used, so Log10 never returns 0 or less here and
					' the division below cannot hit zero.
					.Lambda1 = 1
				Else
					' Example: Re = 1000 gives 1/(1.0459*3)^2.4274 = 1/16.05, about 0.062.
					.Lambda1 = 1 / (1.0459 * Math.Log10(.Re)) ^ 2.4274 'Formelergebniss 7.1
				End If

				' Example: Re = 1000 gives 64/31623, about 0.002, so λ1 wins. At Re = 10 it gives
				' 2.02, which exceeds λ1 = 1.
				.Lambda2 = 64 / .Re ^ (3 / 2) 'Formelergebniss 7.2

				' The larger of the two friction values is used for both pressure losses.
				If .Lambda1 > .Lambda2 Then
					.Lambda = .Lambda1
				Else
					.Lambda = .Lambda2 'Formelergebniss 7
				End If

				' Variation mit K(Gas) bei Gas und K(flüssigkeit) bei Flüssigkeiten (Dichte >= 0,4 g/cm3
				'Druckverlust bei Gas: Formelergebniss 9
				.p2_gas = .K_GAS * .Lambda * DRP_Eingabe.Dichte_bezug * .v2 * .v2 * 1000
				'Druckverlust bei Flüssigkeiten: Formelergebniss 9
				k_flüssigkeit_ = .K_flüssigkeit
				If .K_flüssigkeit > .K_Wasser Then
					k_flüssigkeit_ = .K_Wasser
				End If
				.P2_Fl = k_flüssigkeit_ * .Lambda * DRP_Eingabe.Dichte_bezug * .v2 * .v2 * 1000
				'Flüssigkeiten Messungen werden mit Wasser bei Normalbedingungen mit Dichte Q=1 g/cm3 durchgeführt. Bei der
				'Umrechnung kann der Durchfußbeiwert K(Flüsssigkeit) nur bis zur Regressionslinie für Wasser (K = K (Wasser)) extrapoliert werden.
				'Ein größerer Flüssigkeitsdurchflußbeiwert kann in Wasser nicht gemessen werden, das Resultat wäre unphysikalisch.

				'Berechnung der Unsicherheiten:
				.Fpmg = (.G_Gas * p2_fl / 100 + .Nullpunkt) * 100 / p2_fl 'Formelergebniss 10,11,12
				' This equals G_FL + Nullpunkt*100/Q. Example: G_FL 0.1, Nullpunkt 0.5, Q 100
				' gives 0.6 %. At Q 10 it gives 5.1 %.
				.Fpmf = (.G_FL * p2_fl / 100 + .Nullpunkt) * 100 / p2_fl
				' The density term adds Genauigk_Dichte*0.1/density. Example: 0.5 at density 1
				' adds 0.05 %.
				.Fpvf = (.G_FL * p2_fl / 100 + .Nullpunkt) * 100 / p2_fl + .Genauigk_Dichte * 0.001 * 100 / DRP_Eingabe.Dichte_bezug

				' The G_Anal term refers to full scale. At 100 % it adds G_Anal, and at 10 % it
				' adds ten times G_Anal.
				.Famg = .Fpmg + (.G_Anal * .QV100) / p2_fl 'Formelergebniss 13
				.Famf = .Fpmf + (.G_Anal * .QV100) / p2_fl
				.Favf = .Fpvf + (.G_Anal * .QV100) / p2_fl

			End With
		Next

	End Sub


	''' <summary>
	''' Same steps as RM_Berechne_Modell, but the passed density replaces DRP_Eingabe.Dichte_bezug
	''' in velocity, Reynolds number, pressure loss and the density term. QV100 and viscosity still
	''' come from DRP_Eingabe.
	''' </summary>
	Public Sub RM_Berechne_Modell_gas(ByVal Modell_ID As Integer, ByVal Dichte_bezug As Double)

		Dataview_FENBERIX_Modelle.RowFilter = "ID = " & Modell_ID.ToString
		If Dataview_FENBERIX_Modelle.Count = 0 Then MsgBox("Fehler kein Datensatz zu ID:" & Modell_ID.ToString) : Exit Sub

		Dim p2_fl As Double 'max p2
		Dim lfd_nr As Integer
		Dim i As Integer
		lfd_nr = CInt(Dataview_FENBERIX_Modelle.Item(0).Row("ID"))
		For i = 1 To 10 'Variation in 10%-Schritt 1=10%,2=20% etc.)

			If Dataview_FENBERIX_Modelle.Count = 1 Then 'Übergabe der Werte aus Tabelle FENBERIX_Modelle_alt in Variablen
				With DRP_Fenberix(lfd_nr, i)
					.di = CDbl(Dataview_FENBERIX_Modelle.Item(0).Row("Innendurchmesser"))
					.A = CDbl(Dataview_FENBERIX_Modelle.Item(0).Row("Koeffizienten A"))
					.B = CDbl(Dataview_FENBERIX_Modelle.Item(0).Row("Koeffizienten B"))
					.C = CDbl(Dataview_FENBERIX_Modelle.Item(0).Row("Koeffizienten C"))
					.Qmax = CDbl(Dataview_FENBERIX_Modelle.Item(0).Row("Q_max"))
					.qNom = CDbl(Dataview_FENBERIX_Modelle.Item(0).Row("Q_nom"))
					.Qmin_G = CDbl(Dataview_FENBERIX_Modelle.Item(0).Row("Q_min_G"))
					.Qmin_fl = CDbl(Dataview_FENBERIX_Modelle.Item(0).Row("Q_min_FL"))
					.min_dichte = CDbl(Dataview_FENBERIX_Modelle.Item(0).Row("min_dichte"))
					.max_dichte = CDbl(Dataview_FENBERIX_Modelle.Item(0).Row("max_dichte"))
					.vmax = CDbl(Dataview_FENBERIX_Modelle.Item(0).Row("V_max"))
					.K_Wasser = CDbl(Dataview_FENBERIX_Modelle.Item(0).Row("K (Wasser)"))
					.K_GAS = CDbl(Dataview_FENBERIX_Modelle.Item(0).Row("K (Gas)"))
					.Model_nr = CDbl(Dataview_FENBERIX_Modelle.Item(0).Row("ID"))
					.Modell_Name = CStr(Dataview_FENBERIX_Modelle.Item(0).Row("Modell"))

					.Nullpunkt = CDbl(Dataview_FENBERIX_Modelle.Item(0).Row("Nullpunkt"))
					.Genauigk_Dichte = CDbl(Dataview_FENBERIX_Modelle.Item(0).Row("Genauigk_Dichte"))
					.G_Gas = CDbl(Dataview_FENBERIX_Modelle.Item(0).Row("G_Gas"))
					.G_FL = CDbl(Dataview_FENBERIX_Modelle.Item(0).Row("G_FL"))
					.G_Anal = CDbl(Dataview_FENBERIX_Modelle.Item(0).Row("G_Anal"))

					' QV100 still uses DRP_Eingabe.Dichte_bezug, not the Dichte_bezug parameter.
					.QV100 = rd(DRP_Eingabe.Qmax_bezug * DRP_Eingabe.Dichte_bezug, 6) 'max. Variation 70.000.000/Std-3,6-6,23000000000000
					.QV = (.QV100 / 100) * (i * 10)
					p2_fl = .QV
					.Proz = i * 10
				End With
			End If

			'Berechnung des Druckverlustes und der Unsicherheiten
			Dim a1_1 As Double '(1)
			Dim re2 As Double
			Dim k_flüssigkeit_ As Double

			With DRP_Fenberix(lfd_nr, i)
				a1_1 = Dichte_bezug * .di * .di * Math.PI * 3.6 'max. Variation 1.058581620000
				If a1_1 <> 0 Then 'Formelergebniss 5
					.v2 = p2_fl * 2 / a1_1
				Else
					.v2 = 0
				End If

				If DRP_Eingabe.Viskosität_bezug <> 0 Then
					If DRP_Eingabe.Viskosität_bezug <> 0 Then 'Formelergebniss 5
						.Re = .v2 * .di * Dichte_bezug / DRP_Eingabe.Viskosität_bezug * 1000
					Else
						MsgBox("Fehler Teiler Viskosizätsbezug")
					End If
				Else
					.Re = 0
				End If

				re2 = (.C + (.A / DRP_Eingabe.Viskosität_bezug) + (.B * DRP_Eingabe.Viskosität_bezug)) * 0.0001 'Formelergebniss 6.1
				.K_50mPas = (.C + (.A / 50) + (.B * 50)) * 0.0001 'Formelergebniss 6.2


				Select Case .Model_nr
					Case 1, 2, 3, 4
						.K_flüssigkeit = .K_Wasser * re2 * 10000
						If DRP_Eingabe.Viskosität_bezug > 50 Then
							.K_flüssigkeit = .K_Wasser * .K_50mPas * 10000
						End If
					Case 5, 6, 7, 8, 9, 10
						.K_flüssigkeit = re2
						If DRP_Eingabe.Viskosität_bezug > 50 Then
							.K_flüssigkeit = .K_50mPas
						End If
				End Select

				'11.2.5 Druckverlust versus Volumenstrom
				'1. Druckverlust bei Gas
				'Rohrreibungsbeiwert: Formelergebniss 7.1
				'Reynoldszahl bei Wasser: Formelergebniss 7.2
				'Reynoldszahl bei Flüssigkeiten mit einer Viskosität größer als 50 mPa·s: Formelergebniss 7.3

				'Rohrreibungsbeiwert aus der Reynoldszahl bei Wasser ermittelt nach:
				'λ1 =      Formel 7.1
				'oder

				'λ2 =      Formel 7.2

				'1.1.1.2 Optionale Parameter Durchflußbreiwert bei Gas K(Gas)
				'15.5 Beispielsmodell
				'FENBERIX VZAG F10 mit Innendurchmesser = 6.5 mm und dem Durchflußbeiwert K (Wasser) = 29.5 ergibt sich für einen Durchmesser von 5 mm ein Durchflußbeiwert von K (Wasser)(5mm) = 90.5.
				'Für die anderen Modelle erhält man für einen Durchmesser von 7mm einen Durchflußbeiwert von K (Wasser)(7mm) = 20.4
				'oder für einen Durchmesser von 4 mm einen Durchflußbeiwert von K (Wasser)(4mm) = 219.
				If .Re < 10 Then
					.Lambda1 = 1
				Else
					.Lambda1 = 1 / (1.0459 * Math.Log10(.Re)) ^ 2.4274 'Formelergebniss 7.1
				End If

				.Lambda2 = 64 / .Re ^ (3 / 2) 'Formelergebniss 7.2

				If .Lambda1 > .Lambda2 Then
					.Lambda = .Lambda1
				Else
					.Lambda = .Lambda2 'Formelergebniss 7
				End If

				' Variation mit K(Gas) bei Gas und K(flüssigkeit) bei Flüssigkeiten (Dichte >= 0,4 g/cm3
				'Druckverlust bei Gas: Formelergebniss 9
				.p2_gas = .K_GAS * .Lambda * Dichte_bezug * .v2 * .v2 * 1000
				'Druckverlust bei Flüssigkeiten: Formelergebniss 9
				k_flüssigkeit_ = .K_flüssigkeit
				If .K_flüssigkeit > .K_Wasser Then
					k_flüssigkeit_ = .K_Wasser
				End If
				.P2_Fl = k_flüssigkeit_ * .Lambda * Dichte_bezug * .v2 * .v2 * 1000
				'Flüssigkeiten Messungen werden mit Wasser bei Normalbedingungen mit Dichte Q=1 g/cm3 durchgeführt. Bei der
				'Umrechnung kann der Durchfußbeiwert K(Flüsssigkeit) nur bis zur Regressionslinie für Wasser (K = K (Wasser)) extrapoliert werden.
				'Ein größerer Flüssigkeitsdurchflußbeiwert kann in Wasser nicht gemessen werden, das Resultat wäre unphysikalisch.

				'Berechnung der Unsicherheiten:
				.Fpmg = (.G_Gas * p2_fl / 100 + .Nullpunkt) * 100 / p2_fl 'Formelergebniss 10,11,12
				.Fpmf = (.G_FL * p2_fl / 100 + .Nullpunkt) * 100 / p2_fl
				.Fpvf = (.G_FL * p2_fl / 100 + .Nullpunkt) * 100 / p2_fl + .Genauigk_Dichte * 0.001 * 100 / Dichte_bezug

				.Famg = .Fpmg + (.G_Anal * .QV100) / p2_fl 'Formelergebniss 13
				.Famf = .Fpmf + (.G_Anal * .QV100) / p2_fl
				.Favf = .Fpvf + (.G_Anal * .QV100) / p2_fl

			End With
		Next

	End Sub

	Public Function rd(ByVal wert As Double, ByVal NK As Integer) As Double
		' The added half unit before Math.Floor rounds a midpoint up, where Math.Round would
		' round to even. Example: rd(2.5, 0) floors 3.0 and gives 3, where Math.Round(2.5) gives
		' 2.
		rd = (System.Math.Floor(wert * (10 ^ NK) + 0.5)) / (10 ^ NK)
	End Function

End Module
