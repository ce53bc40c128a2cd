' Checks the amounts in a comma-separated DADS-U declaration file and writes the rows that do not
' add up to a report. The file is read twice: first to count its lines for the progress bar, then
' to parse each line by its record code. Header records are echoed to Form1.Text1, and each
' period's identifiers and amounts go into parallel arrays that share one period index.
' Consecutive periods with the same NIR and matricule are then merged into one entry by summing
' their amounts. Seven tolerance checks run on each merged entry, failures go to coherence.txt in
' the application folder, and that file is opened in Notepad.
Option Strict Off
Option Explicit On

Partial Module fennelix_dadsu

    Public Function verification_montant(ByRef fichier As String)
        Dim nb_ind As Integer
        ' Set only by the first pass and used only to size the progress bar, so the bar's range
        ' stays in step with the number of LineInput calls in the second pass.
        Dim Nb_total_lignes_av_erreur As Integer
        Dim retour As Integer
        ' Each holds the rounded gap for one check, from CTRL0 to CTRL6, and is recomputed for
        ' every merged entry.
        Dim ecart_0, ecart_1, ecart_2, ecart_3, ecart_4, ecart_5, ecart_6 As Double
        Dim Ligne As String
        ' The tolerance band for the checks. With ecart_max = 1, a gap must be below -1 or above
        ' +1 to be reported, so a gap of exactly 1.00 passes.
        Dim ecart_max, ecart_min As Integer
        Dim fichier_coherence As String
        ' The index of the merged entry being filled. It is later reused as the loop variable of
        ' the check loop, which is why enreg_eco keeps the final count separately.
        Dim nb_enr_eco As Integer
        Dim Champ As String
        Dim chaine As String
        Dim Temp As String
        ' Set to 1 when an S30 matricule is read and to 0 when an S40 matricule is read.
        ' NORM_NIC_SALARIE uses it to decide whether the S30 matricule is copied into the current
        ' period.
        Dim Code_regime_servi As Integer = 0
        Dim quantieme As String = " "
        Dim code_fin_annee As String = " "
        Dim code_entr_saisie As String = " "
        ' Counts merged entries in step with nb_enr_eco and is the upper bound of the check loop.
        Dim enreg_eco As Integer = 0
        Dim Nb_zone_ZE As Integer = 0
        ' The current period index, shared by every T_ array. It is 0 until the first
        ' start-of-period record, so any amount read before that lands in slot 0.
        Dim compt_Nb_Acti_Sal As Short = 0
        Dim y_i As Short = 0
        Dim entreprise As String = ""
        Dim NIR As String = ""
        Dim Nom_Prenom As String = ""
        Dim Prenom As String = ""
        Dim Nom_Maritale As String = ""
        Dim Matricule As String = ""
        Dim Date_Deb_Per As String = ""
        Dim Date_Fin_Per As String = ""
        ' These remember the last iteration codes seen. They gate which later amount records are
        ' kept, and they are not reset when a new period starts.
        Dim S78_Code_TYPE_Cotisation_Autres As String = ""
        Dim S78_Code_TYPE_PRIME_Pub As String = ""

        ' Sized 0 to 10 here, but the first ReDim Preserve resizes each array to the period count
        ' plus one. Slot 0 is kept as the "previous period" the merge loop compares period 1
        ' against.
        Dim T_Nb_Heures(10) As String
        Dim T_Type_Activite(10) As String
        Dim T_Pres_Sal(10) As String
        Dim T_Num_Ets_Sal(10) As String
        Dim T_Nb_Est_Ets_Sal(10) As String
        Dim T_Dat_Deb_Sal(10) As String
        Dim T_Type_Montant_Sal(10) As String
        Dim T_Dat_Fin_Sal(10) As String
        Dim T_Nom_Etab(10) As String
        Dim T_Temp_act(10) As String
        Dim T_Acti(10) As String
        Dim T_Entreprise(10) As String
        Dim T_Temp_act_sal(10) As String
        Dim T_Acti_sal(10) As String
        Dim T_Mnt_RemV1(10) As String
        Dim T_IRCV1(10) As String
        Dim T_Nom_Prenom_Sal(10) As String
        Dim T_Nom_prenom_N2(10) As String
        Dim T_Bas_Taxe_Appr(10) As String
        Dim T_Nom_prenom_N2_sal(10) As String
        Dim T_Etab_NIC(10) As String
        Dim T_NIC_Etab_emet(10) As String
        Dim T_Nom_Etab_emet(10) As String
        Dim T_NIR(10) As String
        Dim T_Nom_Prenom(10) As String
        Dim T_Prenoms(10) As String
        Dim T_Nom_Maritale(10) As String
        Dim T_Matricule(10) As String
        Dim T_DAT_DEB(10) As String
        Dim T_MOT_DEB(10) As String
        Dim T_DAT_FIN(10) As String
        Dim T_MOT_FIN(10) As String
        Dim T_NIC_Sal(10) As String
        Dim T_Mnt_Indem_Pub(10) As Double
        Dim T_Mnt_Sal_Rem(10) As Double
        Dim T_Mnt_Sal_Rem_Urssaf(10) As Double
        Dim T_Mnt_Sal_Net_Fisc(10) As Double
        Dim T_Bas_Irc_A(10) As Double
        Dim T_Bas_Irc_B(10) As Double
        Dim T_Mnt_Rap_Irc_A(10) As Double
        Dim T_Mnt_Rap_Irc_B(10) As Double
        Dim T_Mnt_Ret_Cnracl(10) As Double
        Dim T_Bas_Ret_Cnracl(10) As Double
        Dim T_Mnt_Cont_Cnracl(10) As Double
        Dim T_Bas_Cont_Cnracl(10) As Double
        Dim T_Mnt_Ret_Cnracl_Autre(10) As Double
        Dim T_Bas_Ret_Cnracl_Autre(10) As Double
        Dim T_Mnt_Cont_Cnracl_Autre(10) As Double
        Dim T_Bas_Cont_Cnracl_Autre(10) As Double
        Dim T_Bas_Rafp(10) As Double
        Dim T_Mnt_Cot_Rafp(10) As Double
        Dim T_Mnt_Cont_Rafp(10) As Double

        ' The merged entries, held at indices 1 to enreg_eco. T_Mnt_Indem_Pub_eco is a String
        ' array, so its sums are stored as text and turned back into numbers with CDbl each time
        ' they are used.
        Dim T_Nb_Heures_eco(10) As String
        Dim T_Type_Activite_eco(10) As String
        Dim T_Pres_Sal_eco(10) As String
        Dim T_Num_Ets_Sal_eco(10) As String
        Dim T_Nb_Est_Ets_Sal_eco(10) As String
        Dim T_Dat_Deb_Sal_eco(10) As String
        Dim T_Type_Montant_Sal_eco(10) As String
        Dim T_Dat_Fin_Sal_eco(10) As String
        Dim T_Nom_Etab_eco(10) As String
        Dim T_Temp_act_eco(10) As String
        Dim T_Acti_eco(10) As String
        Dim T_Entreprise_eco(10) As String
        Dim T_Temp_act_sal_eco(10) As String
        Dim T_Acti_sal_eco(10) As String
        Dim T_Mnt_RemV1_eco(10) As String
        Dim T_IRCV1_eco(10) As String
        Dim T_Nom_Prenom_Sal_eco(10) As String
        Dim T_Nom_prenom_N2_eco(10) As String
        Dim T_Bas_Taxe_Appr_eco(10) As String
        Dim T_Nom_prenom_N2_sal_eco(10) As String
        Dim T_Etab_NIC_eco(10) As String
        Dim T_NIC_Etab_emet_eco(10) As String
        Dim T_Nom_Etab_emet_eco(10) As String
        Dim T_NIR_eco(10) As String
        Dim T_Nom_Prenom_eco(10) As String
        Dim T_Prenoms_eco(10) As String
        Dim T_Nom_Maritale_eco(10) As String
        Dim T_Matricule_eco(10) As String
        Dim T_DAT_DEB_eco(10) As String
        Dim T_MOT_DEB_eco(10) As String
        Dim T_DAT_FIN_eco(10) As String
        Dim T_MOT_FIN_eco(10) As String
        Dim T_NIC_Sal_eco(10) As String
        Dim T_Mnt_Indem_Pub_eco(10) As String
        Dim T_Mnt_Sal_Rem_eco(10) As Double
        Dim T_Mnt_Sal_Rem_Urssaf_eco(10) As Double
        Dim T_Mnt_Sal_Net_Fisc_eco(10) As Double
        Dim T_Bas_Irc_A_eco(10) As Double
        Dim T_Bas_Irc_B_eco(10) As Double
        Dim T_Bas_Irc_C_eco(10) As Double
        Dim T_Mnt_Rap_Irc_A_eco(10) As Double
        Dim T_Mnt_Rap_Irc_B_eco(10) As Double
        Dim T_Mnt_Ret_Cnracl_eco(10) As Double
        Dim T_Bas_Ret_Cnracl_eco(10) As Double
        Dim T_Mnt_Cont_Cnracl_eco(10) As Double
        Dim T_Bas_Cont_Cnracl_eco(10) As Double
        Dim T_Mnt_Ret_Cnracl_Autre_eco(10) As Double
        Dim T_Bas_Ret_Cnracl_Autre_eco(10) As Double
        Dim T_Mnt_Cont_Cnracl_Autre_eco(10) As Double
        Dim T_Bas_Cont_Cnracl_Autre_eco(10) As Double
        Dim T_Bas_Rafp_eco(10) As Double
        Dim T_Mnt_Cot_Rafp_eco(10) As Double
        Dim T_Mnt_Cont_Rafp_eco(10) As Double

        ' The first pass only counts lines, so the progress bar can get a fixed maximum before
        ' parsing starts. The text read is discarded.
        FileOpen(2, fichier, OpenMode.Input)
        Form1.Text1.Text = Form1.Text1.Text + vbCrLf + "Comptage nombre de ligne du Fichier DADS-U" + vbCrLf
        While Not EOF(2)
            Ligne = LineInput(2)
            Nb_total_lignes_av_erreur = Nb_total_lignes_av_erreur + 1
        End While
        FileClose(2)

        Form1.Text1.Text = Form1.Text1.Text + vbCrLf + "Variables déclarées"
        ' The second pass opens the same file under number 1. The Finally below closes it even
        ' when a CDbl conversion throws, and such an exception still propagates out of the
        ' function.
        FileOpen(1, fichier, OpenMode.Input)
        Form1.Text1.Text = Form1.Text1.Text + vbCrLf + "Fichier DADS-U ouvert" + vbCrLf
        With Form1.ProgressBar1
            .Minimum = 1
            ' Value starts at 1 and gains 1 per line read. With 100 lines, Maximum is 102 and
            ' Value ends at 101. A Maximum equal to the line count would let Value pass it and
            ' throw.
            .Maximum = Nb_total_lignes_av_erreur + 2
            .Value = 1
            .Step = 1
            Try
                While Not EOF(1)
                    Ligne = LineInput(1)
                    ' The record code is upper-cased, so codes written in lowercase in the file
                    ' still match the NORM_ constants.
                    Champ = UCase(Split2(Ligne, ",", 1))
                    Temp = Split2(Ligne, ",", 2)
                    ' This drops the first and last character of the value, which are its delimiters.
                    ' For "'12.50'" (length 7), Right keeps the last 6 characters and Left the first
                    ' 5, giving 12.50. Every value must carry both delimiters for this to give the
                    ' bare value. A value shorter than two characters, or a missing one, gives an
                    ' empty value.
                    If Len(Temp) < 2 Then Temp = "" Else Temp = Left(Right(Temp, Len(Temp) - 1), (Len(Temp) - 2))
                    ' CDbl parses with the current culture, which under fr-FR and other cultures
                    ' expects a comma as decimal separator. This swap lets amounts written as 12.50
                    ' convert. It also changes any dot in non-numeric values such as names.
                    If My.Application.Culture.NumberFormat.NumberDecimalSeparator = "," Then
                        Temp = Temp.Replace(".", ",")
                    End If
                    ' The bar advances once per line, whatever the line's record code.
                    Form1.ProgressBar1.Value = Form1.ProgressBar1.Value + 1
                    ' Each record is handled by its code alone, so the file's record order decides
                    ' which period index a value is written to.
                    Select Case Champ
                        Case NORM_SIREN_EMET
                            Form1.Text1.Text = Form1.Text1.Text + vbCrLf + "Emetteur trouvé :  " + Temp
                        Case NORM_NIC_EMET
                            Form1.Text1.Text = Form1.Text1.Text + Temp
                        Case NORM_NOM_EMET
                            Form1.Text1.Text = Form1.Text1.Text + vbCrLf + "Raison sociale : " + Temp
                        Case NORM_REF_ENVOI
                            Form1.Text1.Text = Form1.Text1.Text + vbCrLf + "Référence Envoi : " + Temp
                        Case NORM_LOGICIEL
                            Form1.Text1.Text = Form1.Text1.Text + vbCrLf + "Logiciel : " + Temp
                        Case NORM_EDITEUR
                            Form1.Text1.Text = Form1.Text1.Text + vbCrLf + "Editeur : " + Temp
                        Case NORM_VERSION
                            Form1.Text1.Text = Form1.Text1.Text + vbCrLf + "Version : " + Temp
                        Case NORM_CLEF_DADSU_CTL
                            Form1.Text1.Text = Form1.Text1.Text + vbCrLf + "Clé de controle de DADS-U CTL : " + Temp
                        Case NORM_SERVICE
                            Form1.Text1.Text = Form1.Text1.Text + vbCrLf + "Service : " + Temp
                        Case NORM_TYPE_FICHIER
                            If Temp = "01" Then
                                Form1.Text1.Text = Form1.Text1.Text + vbCrLf + "Fichier TEST - Code " + Temp
                            End If
                            If Temp = "02" Then
                                Form1.Text1.Text = Form1.Text1.Text + vbCrLf + "Fichier REEL - Code " + Temp
                            End If
                        Case NORM_NORME
                            ' Any norm other than V01X06 ends the analysis. The file is closed and
                            ' the function returns before any merging, so no coherence.txt is
                            ' written in that case.
                            If Temp <> "V01X06" Then
                                Form1.Text1.Text = Form1.Text1.Text + vbCrLf + vbCrLf + vbCrLf + "Seuls les fichiers à la norme V01X06 sont gérés, votre fichier est à la norme " & Temp
                                Form1.Text1.Text = Form1.Text1.Text + vbCrLf + "ARRET DE L'ANALYSE"
                                FileClose(1)
                                Exit Function
                            End If

                        Case NORM_SIREN_ENTREPRISE
                            ' Kept so that each later NORM_NIC_SALARIE record can stamp the
                            ' current company onto its period.
                            entreprise = Temp
                            Form1.Text1.Text = Form1.Text1.Text + vbCrLf + "...Entreprise trouvée :  " + Temp
                        Case NORM_NIC_ETABLISSEMENT
                            Form1.Text1.Text = Form1.Text1.Text + vbCrLf + "......Etablissement trouvé : " + Temp
                        Case NORM_NOM_ETABLISSEMENT
                            Form1.Text1.Text = Form1.Text1.Text + "   " + Temp
                        Case NORM_EFF_ETABLISSEMENT
                            Form1.Text1.Text = Form1.Text1.Text + vbCrLf + ".........Effectifs au 31/12 : " + Temp
                            ' With Option Strict Off, Temp is converted to a number for this
                            ' comparison, so "0" and "00" both trigger the warning and a
                            ' non-numeric value throws.
                            If Temp = 0 Then
                                Form1.Text1.Text = Form1.Text1.Text + "      ATTENTION AUCUN SALARIES DECLARE POUR L'ETABLISSEMENT..."
                            End If
                        Case NORM_ETAB_SANS_SAL
                            If Temp = "01" Then
                                Form1.Text1.Text = Form1.Text1.Text + vbCrLf + "......ATTENTION AUCUN SALARIES DECLARE POUR L'ETABLISSEMENT..."
                            End If

                        Case NORM_ASSU_TAXE_SAL
                            If Temp = "01" Then
                                Form1.Text1.Text = Form1.Text1.Text + vbCrLf + "            Etabt Assujetti à la taxe sur les salaires."
                            Else
                                Form1.Text1.Text = Form1.Text1.Text + vbCrLf + "            Etabt NON Assujetti à la taxe sur les salaires."
                            End If

                        Case NORM_ASSU_TAXE_APPR
                            If Temp = "01" Then
                                Form1.Text1.Text = Form1.Text1.Text + vbCrLf + "            Etabt Assujetti à la taxe d'apprentissage"
                            Else
                                Form1.Text1.Text = Form1.Text1.Text + vbCrLf + "            Etabt NON Assujetti à la taxe d'apprentissage"
                            End If

                        Case NORM_BAS_TAXE_APPR
                            ' Stored at the current period index, which is 0 if this record comes
                            ' before the first start-of-period record.
                            T_Bas_Taxe_Appr(compt_Nb_Acti_Sal) = CDbl(Temp)

                        Case NORM_ASSU_CONT_SUP_APPR
                            If Temp = "01" Then
                                Form1.Text1.Text = Form1.Text1.Text + vbCrLf + "            Etabt Assujetti à la contribution supplémentaire d'apprentissage"
                            Else
                                Form1.Text1.Text = Form1.Text1.Text + vbCrLf + "            Etabt NON Assujetti à la contribution supplémentaire d'apprentissage"
                            End If

                        Case NORM_BAS_CONT_SUP_APPR
                            Form1.Text1.Text = Form1.Text1.Text + "   Base : " + Temp

                        Case NORM_NB_RUB
                            Form1.Text1.Text = Form1.Text1.Text + vbCrLf + "Nombre de lignes déclarées : " + Temp

                        Case NORM_NB_S20
                            Form1.Text1.Text = Form1.Text1.Text + vbCrLf + "Nombre d'entreprises déclarées : " + Temp

                        ' A new NIR begins a new person: the counter goes up and the name fields
                        ' are cleared, so names from the previous person cannot leak in. The
                        ' matricule and Code_regime_servi are kept.
                        Case NORM_NIR
                            NIR = Temp
                            nb_ind = nb_ind + 1
                            Nom_Prenom = ""
                            Prenom = ""
                            Nom_Maritale = ""
                        Case NORM_NOM_FAMILLE
                            Nom_Prenom = Temp
                        Case NORM_PRENOM
                            Prenom = Temp
                        Case NORM_NOM_MARITAL
                            Nom_Maritale = Temp
                        ' The S30 matricule is only held here. It reaches a period at
                        ' NORM_NIC_SALARIE, and only while no S40 matricule has set the flag back
                        ' to 0.
                        Case NORM_MATRICULE_S30
                            Code_regime_servi = 1
                            Matricule = Temp
                        ' A period start must come before every other period record. It moves the
                        ' index forward and grows all per-period arrays by one, so the records
                        ' that follow write into a fresh slot. Amounts not present in the period
                        ' stay at 0.
                        Case NORM_DAT_DEB_PER
                            Date_Deb_Per = Temp
                            compt_Nb_Acti_Sal = compt_Nb_Acti_Sal + 1
                            ReDim Preserve T_Nb_Heures(compt_Nb_Acti_Sal)
                            ReDim Preserve T_Type_Activite(compt_Nb_Acti_Sal)
                            ReDim Preserve T_Pres_Sal(compt_Nb_Acti_Sal)
                            ReDim Preserve T_Num_Ets_Sal(compt_Nb_Acti_Sal)
                            ReDim Preserve T_Nb_Est_Ets_Sal(compt_Nb_Acti_Sal)
                            ReDim Preserve T_Dat_Deb_Sal(compt_Nb_Acti_Sal)
                            ReDim Preserve T_Type_Montant_Sal(compt_Nb_Acti_Sal)
                            ReDim Preserve T_Dat_Fin_Sal(compt_Nb_Acti_Sal)
                            ReDim Preserve T_Nom_Etab(compt_Nb_Acti_Sal)
                            ReDim Preserve T_Temp_act(compt_Nb_Acti_Sal)
                            ReDim Preserve T_Acti(compt_Nb_Acti_Sal)
                            ReDim Preserve T_Entreprise(compt_Nb_Acti_Sal)
                            ReDim Preserve T_Temp_act_sal(compt_Nb_Acti_Sal)
                            ReDim Preserve T_Acti_sal(compt_Nb_Acti_Sal)
                            ReDim Preserve T_Mnt_RemV1(compt_Nb_Acti_Sal)
                            ReDim Preserve T_IRCV1(compt_Nb_Acti_Sal)
                            ReDim Preserve T_Nom_Prenom_Sal(compt_Nb_Acti_Sal)
                            ReDim Preserve T_Nom_prenom_N2(compt_Nb_Acti_Sal)
                            ReDim Preserve T_Bas_Taxe_Appr(compt_Nb_Acti_Sal)
                            ReDim Preserve T_Nom_prenom_N2_sal(compt_Nb_Acti_Sal)
                            ReDim Preserve T_Etab_NIC(compt_Nb_Acti_Sal)
                            ReDim Preserve T_NIC_Etab_emet(compt_Nb_Acti_Sal)
                            ReDim Preserve T_Nom_Etab_emet(compt_Nb_Acti_Sal)
                            ReDim Preserve T_NIR(compt_Nb_Acti_Sal)
                            ReDim Preserve T_Nom_Prenom(compt_Nb_Acti_Sal)
                            ReDim Preserve T_Prenoms(compt_Nb_Acti_Sal)
                            ReDim Preserve T_Nom_Maritale(compt_Nb_Acti_Sal)
                            ReDim Preserve T_Matricule(compt_Nb_Acti_Sal)
                            ReDim Preserve T_DAT_DEB(compt_Nb_Acti_Sal)
                            ReDim Preserve T_MOT_DEB(compt_Nb_Acti_Sal)
                            ReDim Preserve T_DAT_FIN(compt_Nb_Acti_Sal)
                            ReDim Preserve T_MOT_FIN(compt_Nb_Acti_Sal)
                            ReDim Preserve T_NIC_Sal(compt_Nb_Acti_Sal)
                            ReDim Preserve T_Mnt_Indem_Pub(compt_Nb_Acti_Sal)
                            ReDim Preserve T_Mnt_Sal_Rem(compt_Nb_Acti_Sal)
                            ReDim Preserve T_Mnt_Sal_Rem_Urssaf(compt_Nb_Acti_Sal)
                            ReDim Preserve T_Mnt_Sal_Net_Fisc(compt_Nb_Acti_Sal)
                            ReDim Preserve T_Bas_Irc_A(compt_Nb_Acti_Sal)
                            ReDim Preserve T_Bas_Irc_B(compt_Nb_Acti_Sal)
                            ReDim Preserve T_Mnt_Rap_Irc_A(compt_Nb_Acti_Sal)
                            ReDim Preserve T_Mnt_Rap_Irc_B(compt_Nb_Acti_Sal)
                            ReDim Preserve T_Mnt_Ret_Cnracl(compt_Nb_Acti_Sal)
                            ReDim Preserve T_Bas_Ret_Cnracl(compt_Nb_Acti_Sal)
                            ReDim Preserve T_Mnt_Cont_Cnracl(compt_Nb_Acti_Sal)
                            ReDim Preserve T_Bas_Cont_Cnracl(compt_Nb_Acti_Sal)
                            ReDim Preserve T_Mnt_Ret_Cnracl_Autre(compt_Nb_Acti_Sal)
                            ReDim Preserve T_Bas_Ret_Cnracl_Autre(compt_Nb_Acti_Sal)
                            ReDim Preserve T_Mnt_Cont_Cnracl_Autre(compt_Nb_Acti_Sal)
                            ReDim Preserve T_Bas_Cont_Cnracl_Autre(compt_Nb_Acti_Sal)
                            ReDim Preserve T_Bas_Rafp(compt_Nb_Acti_Sal)
                            ReDim Preserve T_Mnt_Cot_Rafp(compt_Nb_Acti_Sal)
                            ReDim Preserve T_Mnt_Cont_Rafp(compt_Nb_Acti_Sal)
                        ' Written straight into the current slot, unlike the dates, which wait for
                        ' NORM_NIC_SALARIE.
                        Case NORM_MOT_DEB_PER
                            T_MOT_DEB(compt_Nb_Acti_Sal) = Temp
                        Case NORM_DAT_FIN_PER
                            Date_Fin_Per = Temp
                        Case NORM_MOT_FIN_PER
                            T_MOT_FIN(compt_Nb_Acti_Sal) = Temp
                        ' This record copies the buffered identity and dates into the current
                        ' period. A NORM_DAT_FIN_PER or name record that comes after it is not
                        ' included in this period.
                        Case NORM_NIC_SALARIE
                            T_Entreprise(compt_Nb_Acti_Sal) = entreprise
                            T_NIC_Sal(compt_Nb_Acti_Sal) = Temp
                            T_NIR(compt_Nb_Acti_Sal) = NIR
                            T_Nom_Prenom(compt_Nb_Acti_Sal) = Nom_Prenom
                            T_Prenoms(compt_Nb_Acti_Sal) = Prenom
                            T_Nom_Maritale(compt_Nb_Acti_Sal) = Nom_Maritale
                            If Code_regime_servi = 1 Then
                                T_Matricule(compt_Nb_Acti_Sal) = Matricule
                            End If
                            T_DAT_DEB(compt_Nb_Acti_Sal) = Date_Deb_Per
                            T_DAT_FIN(compt_Nb_Acti_Sal) = Date_Fin_Per

                        ' An S40 matricule overrides the current period's matricule directly.
                        ' Clearing the flag stops later periods from taking the S30 matricule
                        ' until another S30 record appears.
                        Case NORM_MATRICULE_S40
                            Code_regime_servi = 0
                            T_Matricule(compt_Nb_Acti_Sal) = Temp
                        ' Only iteration code "102" lets the next amount record be kept.
                        Case NORM_ITERATION_TYPE_PRIME_PUB
                            S78_Code_TYPE_PRIME_Pub = Temp
                        ' The amount is assigned, not added, so a second "102" amount in the same
                        ' period replaces the first. Any other code is cleared, so amounts after
                        ' it are ignored until a new iteration record.
                        Case NORM_MNT_INDEM_PUB
                            If S78_Code_TYPE_PRIME_Pub = "102" Then
                                T_Mnt_Indem_Pub(compt_Nb_Acti_Sal) = CDbl(Temp)
                            Else
                                S78_Code_TYPE_PRIME_Pub = ""
                            End If
                        ' Every amount below is assigned with CDbl, so an empty or non-numeric
                        ' value throws, and a repeated record replaces the earlier value of the
                        ' period.
                        Case NORM_BAS_BRUT_SS
                            T_Mnt_Sal_Rem(compt_Nb_Acti_Sal) = CDbl(Temp)
                        Case NORM_BAS_PLAF_SS
                            T_Mnt_Sal_Rem_Urssaf(compt_Nb_Acti_Sal) = CDbl(Temp)
                        Case NORM_BAS_IRC_A
                            T_Bas_Irc_A(compt_Nb_Acti_Sal) = CDbl(Temp)
                        Case NORM_BAS_IRC_B
                            T_Bas_Irc_B(compt_Nb_Acti_Sal) = CDbl(Temp)
                        Case NORM_MNT_RAP_IRC_A
                            T_Mnt_Rap_Irc_A(compt_Nb_Acti_Sal) = CDbl(Temp)
                        Case NORM_MNT_RAP_IRC_B
                            T_Mnt_Rap_Irc_B(compt_Nb_Acti_Sal) = CDbl(Temp)
                        Case NORM_MNT_RET_CNRACL
                            T_Mnt_Ret_Cnracl(compt_Nb_Acti_Sal) = CDbl(Temp)
                        Case NORM_BAS_RET_CNRACL
                            T_Bas_Ret_Cnracl(compt_Nb_Acti_Sal) = CDbl(Temp)
                        Case NORM_MNT_CONT_CNRACL
                            T_Mnt_Cont_Cnracl(compt_Nb_Acti_Sal) = CDbl(Temp)
                        Case NORM_BAS_CONT_CNRACL
                            T_Bas_Cont_Cnracl(compt_Nb_Acti_Sal) = CDbl(Temp)
                        ' The code persists across periods. Every later "autre" amount is kept
                        ' only while the last code seen is "20".
                        Case NORM_ITERATION_CNRACL_AUTRE
                            S78_Code_TYPE_Cotisation_Autres = Temp

                        Case NORM_MNT_RET_CNRACL_AUTRE
                            If S78_Code_TYPE_Cotisation_Autres = "20" Then
                                T_Mnt_Ret_Cnracl_Autre(compt_Nb_Acti_Sal) = CDbl(Temp)
                            End If

                        Case NORM_BAS_RET_CNRACL_AUTRE
                            If S78_Code_TYPE_Cotisation_Autres = "20" Then
                                T_Bas_Ret_Cnracl_Autre(compt_Nb_Acti_Sal) = CDbl(Temp)
                            End If

                        Case NORM_MNT_CONT_CNRACL_AUTRE
                            If S78_Code_TYPE_Cotisation_Autres = "20" Then
                                T_Mnt_Cont_Cnracl_Autre(compt_Nb_Acti_Sal) = CDbl(Temp)
                            End If

                        Case NORM_BAS_CONT_CNRACL_AUTRE
                            If S78_Code_TYPE_Cotisation_Autres = "20" Then
                                T_Bas_Cont_Cnracl_Autre(compt_Nb_Acti_Sal) = CDbl(Temp)
                            End If

                        Case NORM_BAS_RAFP
                            T_Bas_Rafp(compt_Nb_Acti_Sal) = CDbl(Temp)
                        Case NORM_MNT_COT_RAFP
                            T_Mnt_Cot_Rafp(compt_Nb_Acti_Sal) = CDbl(Temp)
                        Case NORM_MNT_CONT_RAFP
                            T_Mnt_Cont_Rafp(compt_Nb_Acti_Sal) = CDbl(Temp)
                        ' Lets the form repaint the text box and progress bar while unrecognised
                        ' records are parsed. It does not run on matched records.
                        Case Else
                            Application.DoEvents()
                    End Select
                End While
            Finally
                ' Closing in Finally frees file number 1, which is reused below for the report.
                FileClose(1)
            End Try
        End With
        Form1.Text1.Text = Form1.Text1.Text + vbCrLf + vbCrLf + "Fichier DADS-U Fermé"

        retour = 0
        ' The report always goes next to the executable, whatever folder the input file is in.
        fichier_coherence = My.Application.Info.DirectoryPath & "\coherence.txt"
        nb_enr_eco = 0
        ' Only adjacent periods are merged: if the same NIR and matricule appear again after
        ' another person, they start a second entry.
        For y_i = 1 To compt_Nb_Acti_Sal
            retour = 0
            ' A change in either the matricule or the NIR from the previous period starts a new
            ' entry. Period 1 is compared with slot 0, which is normally empty, so it starts entry
            ' 1 unless both its identifiers are empty too, in which case it folds into entry 0 and
            ' is never checked.
            If T_Matricule(y_i) <> T_Matricule(y_i - 1) Then
                retour = 1
            End If
            If T_NIR(y_i) <> T_NIR(y_i - 1) Then
                retour = 1
            End If
            ' A new entry grows every _eco array by one and copies the period's values as the
            ' starting values.
            If retour = 1 Then
                nb_enr_eco = nb_enr_eco + 1
                enreg_eco = enreg_eco + 1
                ReDim Preserve T_Nb_Heures_eco(nb_enr_eco)
                ReDim Preserve T_Type_Activite_eco(nb_enr_eco)
                ReDim Preserve T_Pres_Sal_eco(nb_enr_eco)
                ReDim Preserve T_Num_Ets_Sal_eco(nb_enr_eco)
                ReDim Preserve T_Nb_Est_Ets_Sal_eco(nb_enr_eco)
                ReDim Preserve T_Dat_Deb_Sal_eco(nb_enr_eco)
                ReDim Preserve T_Type_Montant_Sal_eco(nb_enr_eco)
                ReDim Preserve T_Dat_Fin_Sal_eco(nb_enr_eco)
                ReDim Preserve T_Nom_Etab_eco(nb_enr_eco)
                ReDim Preserve T_Temp_act_eco(nb_enr_eco)
                ReDim Preserve T_Acti_eco(nb_enr_eco)
                ReDim Preserve T_Entreprise_eco(nb_enr_eco)
                ReDim Preserve T_Temp_act_sal_eco(nb_enr_eco)
                ReDim Preserve T_Acti_sal_eco(nb_enr_eco)
                ReDim Preserve T_Mnt_RemV1_eco(nb_enr_eco)
                ReDim Preserve T_IRCV1_eco(nb_enr_eco)
                ReDim Preserve T_Nom_Prenom_Sal_eco(nb_enr_eco)
                ReDim Preserve T_Nom_prenom_N2_eco(nb_enr_eco)
                ReDim Preserve T_Bas_Taxe_Appr_eco(nb_enr_eco)
                ReDim Preserve T_Nom_prenom_N2_sal_eco(nb_enr_eco)
                ReDim Preserve T_Etab_NIC_eco(nb_enr_eco)
                ReDim Preserve T_NIC_Etab_emet_eco(nb_enr_eco)
                ReDim Preserve T_Nom_Etab_emet_eco(nb_enr_eco)
                ReDim Preserve T_NIR_eco(nb_enr_eco)
                ReDim Preserve T_Nom_Prenom_eco(nb_enr_eco)
                ReDim Preserve T_Prenoms_eco(nb_enr_eco)
                ReDim Preserve T_Nom_Maritale_eco(nb_enr_eco)
                ReDim Preserve T_Matricule_eco(nb_enr_eco)
                ReDim Preserve T_DAT_DEB_eco(nb_enr_eco)
                ReDim Preserve T_MOT_DEB_eco(nb_enr_eco)
                ReDim Preserve T_DAT_FIN_eco(nb_enr_eco)
                ReDim Preserve T_MOT_FIN_eco(nb_enr_eco)
                ReDim Preserve T_NIC_Sal_eco(nb_enr_eco)
                ReDim Preserve T_Mnt_Indem_Pub_eco(nb_enr_eco)
                ReDim Preserve T_Mnt_Sal_Rem_eco(nb_enr_eco)
                ReDim Preserve T_Mnt_Sal_Rem_Urssaf_eco(nb_enr_eco)
                ReDim Preserve T_Mnt_Sal_Net_Fisc_eco(nb_enr_eco)
                ReDim Preserve T_Bas_Irc_A_eco(nb_enr_eco)
                ReDim Preserve T_Bas_Irc_B_eco(nb_enr_eco)
                ReDim Preserve T_Mnt_Rap_Irc_A_eco(nb_enr_eco)
                ReDim Preserve T_Mnt_Rap_Irc_B_eco(nb_enr_eco)
                ReDim Preserve T_Mnt_Ret_Cnracl_eco(nb_enr_eco)
                ReDim Preserve T_Bas_Ret_Cnracl_eco(nb_enr_eco)
                ReDim Preserve T_Mnt_Cont_Cnracl_eco(nb_enr_eco)
                ReDim Preserve T_Bas_Cont_Cnracl_eco(nb_enr_eco)
                ReDim Preserve T_Mnt_Ret_Cnracl_Autre_eco(nb_enr_eco)
                ReDim Preserve T_Bas_Ret_Cnracl_Autre_eco(nb_enr_eco)
                ReDim Preserve T_Mnt_Cont_Cnracl_Autre_eco(nb_enr_eco)
                ReDim Preserve T_Bas_Cont_Cnracl_Autre_eco(nb_enr_eco)
                ReDim Preserve T_Bas_Rafp_eco(nb_enr_eco)
                ReDim Preserve T_Mnt_Cot_Rafp_eco(nb_enr_eco)
                ReDim Preserve T_Mnt_Cont_Rafp_eco(nb_enr_eco)
                T_Nb_Heures_eco(nb_enr_eco) = T_Nb_Heures(y_i)
                T_Type_Activite_eco(nb_enr_eco) = T_Type_Activite(y_i)
                T_Pres_Sal_eco(nb_enr_eco) = T_Pres_Sal(y_i)
                T_Num_Ets_Sal_eco(nb_enr_eco) = T_Num_Ets_Sal(y_i)
                T_Nb_Est_Ets_Sal_eco(nb_enr_eco) = T_Nb_Est_Ets_Sal(y_i)
                T_Dat_Deb_Sal_eco(nb_enr_eco) = T_Dat_Deb_Sal(y_i)
                T_Type_Montant_Sal_eco(nb_enr_eco) = T_Type_Montant_Sal(y_i)
                T_Dat_Fin_Sal_eco(nb_enr_eco) = T_Dat_Fin_Sal(y_i)
                T_Nom_Etab_eco(nb_enr_eco) = T_Nom_Etab(y_i)
                T_Temp_act_eco(nb_enr_eco) = T_Temp_act(y_i)
                T_Acti_eco(nb_enr_eco) = T_Acti(y_i)
                T_Entreprise_eco(nb_enr_eco) = T_Entreprise(y_i)
                T_Temp_act_sal_eco(nb_enr_eco) = T_Temp_act_sal(y_i)
                T_Acti_sal_eco(nb_enr_eco) = T_Acti_sal(y_i)
                T_Mnt_RemV1_eco(nb_enr_eco) = T_Mnt_RemV1(y_i)
                T_IRCV1_eco(nb_enr_eco) = T_IRCV1(y_i)
                T_Nom_Prenom_Sal_eco(nb_enr_eco) = T_Nom_Prenom_Sal(y_i)
                T_Nom_prenom_N2_eco(nb_enr_eco) = T_Nom_prenom_N2(y_i)
                T_Bas_Taxe_Appr_eco(nb_enr_eco) = T_Bas_Taxe_Appr(y_i)
                T_Nom_prenom_N2_sal_eco(nb_enr_eco) = T_Nom_prenom_N2_sal(y_i)
                T_Etab_NIC_eco(nb_enr_eco) = T_Etab_NIC(y_i)
                T_NIC_Etab_emet_eco(nb_enr_eco) = T_NIC_Etab_emet(y_i)
                T_Nom_Etab_emet_eco(nb_enr_eco) = T_Nom_Etab_emet(y_i)
                T_NIR_eco(nb_enr_eco) = T_NIR(y_i)
                T_Nom_Prenom_eco(nb_enr_eco) = T_Nom_Prenom(y_i)
                T_Prenoms_eco(nb_enr_eco) = T_Prenoms(y_i)
                T_Nom_Maritale_eco(nb_enr_eco) = T_Nom_Maritale(y_i)
                T_Matricule_eco(nb_enr_eco) = T_Matricule(y_i)
                T_DAT_DEB_eco(nb_enr_eco) = T_DAT_DEB(y_i)
                T_MOT_DEB_eco(nb_enr_eco) = T_MOT_DEB(y_i)
                T_DAT_FIN_eco(nb_enr_eco) = T_DAT_FIN(y_i)
                T_MOT_FIN_eco(nb_enr_eco) = T_MOT_FIN(y_i)
                T_NIC_Sal_eco(nb_enr_eco) = T_NIC_Sal(y_i)
                T_Mnt_Indem_Pub_eco(nb_enr_eco) = T_Mnt_Indem_Pub(y_i)
                T_Mnt_Sal_Rem_eco(nb_enr_eco) = T_Mnt_Sal_Rem(y_i)
                T_Mnt_Sal_Rem_Urssaf_eco(nb_enr_eco) = T_Mnt_Sal_Rem_Urssaf(y_i)
                T_Mnt_Sal_Net_Fisc_eco(nb_enr_eco) = T_Mnt_Sal_Net_Fisc(y_i)
                T_Bas_Irc_A_eco(nb_enr_eco) = T_Bas_Irc_A(y_i)
                T_Bas_Irc_B_eco(nb_enr_eco) = T_Bas_Irc_B(y_i)
                T_Mnt_Rap_Irc_A_eco(nb_enr_eco) = T_Mnt_Rap_Irc_A(y_i)
                T_Mnt_Rap_Irc_B_eco(nb_enr_eco) = T_Mnt_Rap_Irc_B(y_i)
                T_Mnt_Ret_Cnracl_eco(nb_enr_eco) = T_Mnt_Ret_Cnracl(y_i)
                T_Bas_Ret_Cnracl_eco(nb_enr_eco) = T_Bas_Ret_Cnracl(y_i)
                T_Mnt_Cont_Cnracl_eco(nb_enr_eco) = T_Mnt_Cont_Cnracl(y_i)
                T_Bas_Cont_Cnracl_eco(nb_enr_eco) = T_Bas_Cont_Cnracl(y_i)
                T_Mnt_Ret_Cnracl_Autre_eco(nb_enr_eco) = T_Mnt_Ret_Cnracl_Autre(y_i)
                T_Bas_Ret_Cnracl_Autre_eco(nb_enr_eco) = T_Bas_Ret_Cnracl_Autre(y_i)
                T_Mnt_Cont_Cnracl_Autre_eco(nb_enr_eco) = T_Mnt_Cont_Cnracl_Autre(y_i)
                T_Bas_Cont_Cnracl_Autre_eco(nb_enr_eco) = T_Bas_Cont_Cnracl_Autre(y_i)
                T_Bas_Rafp_eco(nb_enr_eco) = T_Bas_Rafp(y_i)
                T_Mnt_Cot_Rafp_eco(nb_enr_eco) = T_Mnt_Cot_Rafp(y_i)
                T_Mnt_Cont_Rafp_eco(nb_enr_eco) = T_Mnt_Cont_Rafp(y_i)
            Else
                ' In the same-person case the text fields are overwritten with the latest period's
                ' values, while each amount below is added to the running total. For example,
                ' gross amounts of 1000 and 500 in two adjacent periods give 1500 for the entry.
                T_Nb_Heures_eco(nb_enr_eco) = T_Nb_Heures(y_i)
                T_Type_Activite_eco(nb_enr_eco) = T_Type_Activite(y_i)
                T_Pres_Sal_eco(nb_enr_eco) = T_Pres_Sal(y_i)
                T_Num_Ets_Sal_eco(nb_enr_eco) = T_Num_Ets_Sal(y_i)
                T_Nb_Est_Ets_Sal_eco(nb_enr_eco) = T_Nb_Est_Ets_Sal(y_i)
                T_Dat_Deb_Sal_eco(nb_enr_eco) = T_Dat_Deb_Sal(y_i)
                T_Type_Montant_Sal_eco(nb_enr_eco) = T_Type_Montant_Sal(y_i)
                T_Dat_Fin_Sal_eco(nb_enr_eco) = T_Dat_Fin_Sal(y_i)
                T_Nom_Etab_eco(nb_enr_eco) = T_Nom_Etab(y_i)
                T_Temp_act_eco(nb_enr_eco) = T_Temp_act(y_i)
                T_Acti_eco(nb_enr_eco) = T_Acti(y_i)
                T_Entreprise_eco(nb_enr_eco) = T_Entreprise(y_i)
                T_Temp_act_sal_eco(nb_enr_eco) = T_Temp_act_sal(y_i)
                T_Acti_sal_eco(nb_enr_eco) = T_Acti_sal(y_i)
                T_Mnt_RemV1_eco(nb_enr_eco) = T_Mnt_RemV1(y_i)
                T_IRCV1_eco(nb_enr_eco) = T_IRCV1(y_i)
                T_Nom_Prenom_Sal_eco(nb_enr_eco) = T_Nom_Prenom_Sal(y_i)
                T_Nom_prenom_N2_eco(nb_enr_eco) = T_Nom_prenom_N2(y_i)
                T_Bas_Taxe_Appr_eco(nb_enr_eco) = T_Bas_Taxe_Appr(y_i)
                T_Nom_prenom_N2_sal_eco(nb_enr_eco) = T_Nom_prenom_N2_sal(y_i)
                T_Etab_NIC_eco(nb_enr_eco) = T_Etab_NIC(y_i)
                T_NIC_Etab_emet_eco(nb_enr_eco) = T_NIC_Etab_emet(y_i)
                T_Nom_Etab_emet_eco(nb_enr_eco) = T_Nom_Etab_emet(y_i)
                T_NIR_eco(nb_enr_eco) = T_NIR(y_i)
                T_Nom_Prenom_eco(nb_enr_eco) = T_Nom_Prenom(y_i)
                T_Prenoms_eco(nb_enr_eco) = T_Prenoms(y_i)
                T_Nom_Maritale_eco(nb_enr_eco) = T_Nom_Maritale(y_i)
                T_Matricule_eco(nb_enr_eco) = T_Matricule(y_i)
                T_DAT_DEB_eco(nb_enr_eco) = T_DAT_DEB(y_i)
                T_MOT_DEB_eco(nb_enr_eco) = T_MOT_DEB(y_i)
                T_DAT_FIN_eco(nb_enr_eco) = T_DAT_FIN(y_i)
                T_MOT_FIN_eco(nb_enr_eco) = T_MOT_FIN(y_i)
                T_NIC_Sal_eco(nb_enr_eco) = T_NIC_Sal(y_i)
                ' The sum is converted back to text for storage, and CDbl reads it again with the
                ' current culture on the next addition and in the checks.
                T_Mnt_Indem_Pub_eco(nb_enr_eco) = T_Mnt_Indem_Pub(y_i) + CDbl(T_Mnt_Indem_Pub_eco(nb_enr_eco))
                T_Mnt_Sal_Rem_eco(nb_enr_eco) = T_Mnt_Sal_Rem(y_i) + T_Mnt_Sal_Rem_eco(nb_enr_eco)
                T_Mnt_Sal_Rem_Urssaf_eco(nb_enr_eco) = T_Mnt_Sal_Rem_Urssaf(y_i) + T_Mnt_Sal_Rem_Urssaf_eco(nb_enr_eco)
                T_Mnt_Sal_Net_Fisc_eco(nb_enr_eco) = T_Mnt_Sal_Net_Fisc(y_i) + T_Mnt_Sal_Net_Fisc_eco(nb_enr_eco)
                T_Bas_Irc_A_eco(nb_enr_eco) = T_Bas_Irc_A(y_i) + T_Bas_Irc_A_eco(nb_enr_eco)
                T_Bas_Irc_B_eco(nb_enr_eco) = T_Bas_Irc_B(y_i) + T_Bas_Irc_B_eco(nb_enr_eco)
                T_Mnt_Rap_Irc_A_eco(nb_enr_eco) = T_Mnt_Rap_Irc_A(y_i) + T_Mnt_Rap_Irc_A_eco(nb_enr_eco)
                T_Mnt_Rap_Irc_B_eco(nb_enr_eco) = T_Mnt_Rap_Irc_B(y_i) + T_Mnt_Rap_Irc_B_eco(nb_enr_eco)
                T_Mnt_Ret_Cnracl_eco(nb_enr_eco) = T_Mnt_Ret_Cnracl(y_i) + T_Mnt_Ret_Cnracl_eco(nb_enr_eco)
                T_Bas_Ret_Cnracl_eco(nb_enr_eco) = T_Bas_Ret_Cnracl(y_i) + T_Bas_Ret_Cnracl_eco(nb_enr_eco)
                T_Mnt_Cont_Cnracl_eco(nb_enr_eco) = T_Mnt_Cont_Cnracl(y_i) + T_Mnt_Cont_Cnracl_eco(nb_enr_eco)
                T_Bas_Cont_Cnracl_eco(nb_enr_eco) = T_Bas_Cont_Cnracl(y_i) + T_Bas_Cont_Cnracl_eco(nb_enr_eco)
                T_Mnt_Ret_Cnracl_Autre_eco(nb_enr_eco) = T_Mnt_Ret_Cnracl_Autre(y_i) + T_Mnt_Ret_Cnracl_Autre_eco(nb_enr_eco)
                T_Bas_Ret_Cnracl_Autre_eco(nb_enr_eco) = T_Bas_Ret_Cnracl_Autre(y_i) + T_Bas_Ret_Cnracl_Autre_eco(nb_enr_eco)
                T_Mnt_Cont_Cnracl_Autre_eco(nb_enr_eco) = T_Mnt_Cont_Cnracl_Autre(y_i) + T_Mnt_Cont_Cnracl_Autre_eco(nb_enr_eco)
                T_Bas_Cont_Cnracl_Autre_eco(nb_enr_eco) = T_Bas_Cont_Cnracl_Autre(y_i) + T_Bas_Cont_Cnracl_Autre_eco(nb_enr_eco)
                T_Bas_Rafp_eco(nb_enr_eco) = T_Bas_Rafp(y_i) + T_Bas_Rafp_eco(nb_enr_eco)
                T_Mnt_Cot_Rafp_eco(nb_enr_eco) = T_Mnt_Cot_Rafp(y_i) + T_Mnt_Cot_Rafp_eco(nb_enr_eco)
                T_Mnt_Cont_Rafp_eco(nb_enr_eco) = T_Mnt_Cont_Rafp(y_i) + T_Mnt_Cont_Rafp_eco(nb_enr_eco)
            End If
        Next
        ' The band is symmetric: ecart_min becomes -1.
        ecart_max = 1
        ecart_min = ecart_max * -1
        ' OpenMode.Output replaces any report from an earlier run.
        FileOpen(1, fichier_coherence, OpenMode.Output)
        For nb_enr_eco = 1 To enreg_eco
            ' CTRL0 is one-sided: it reports only when the capped base is more than 1 above the
            ' total base, and only for a nonzero total. With a total of 2000 and a capped base of
            ' 2001.50, the gap is 1.50 and is written.
            ecart_0 = Math.Round(T_Mnt_Sal_Rem_Urssaf_eco(nb_enr_eco) - T_Mnt_Sal_Rem_eco(nb_enr_eco), 2, MidpointRounding.AwayFromZero)
            If T_Mnt_Sal_Rem_eco(nb_enr_eco) <> 0 AndAlso ecart_0 > ecart_max Then
                chaine = "CTRL0 | " &
                            T_NIR_eco(nb_enr_eco) & " | " &
                            T_Nom_Prenom_eco(nb_enr_eco) & " " &
                            T_Prenoms_eco(nb_enr_eco) & " | B.URSSAF TOT : " &
                            T_Mnt_Sal_Rem_eco(nb_enr_eco) & " | B.URSSAF Plaf : " &
                            T_Mnt_Sal_Rem_Urssaf_eco(nb_enr_eco) & " | Ecart : " &
                            ecart_0
                PrintLine(1, chaine)
            End If

            ' The total base minus the sum of the IRC A and B bases and rappels, the indemnity
            ' amount and both CNRACL contribution bases.
            ecart_1 = Math.Round(T_Mnt_Sal_Rem_eco(nb_enr_eco) - (T_Bas_Irc_A_eco(nb_enr_eco) + T_Mnt_Rap_Irc_A_eco(nb_enr_eco) +
                        CDbl(T_Mnt_Indem_Pub_eco(nb_enr_eco)) + T_Bas_Irc_B_eco(nb_enr_eco) + T_Mnt_Rap_Irc_B_eco(nb_enr_eco) +
                        T_Bas_Cont_Cnracl_eco(nb_enr_eco) + T_Bas_Cont_Cnracl_Autre_eco(nb_enr_eco)), 2, MidpointRounding.AwayFromZero)
            ' CTRL1 and CTRL2 are skipped when the IRC A base plus rappel is zero, so entries
            ' without those amounts never report under them.
            If T_Bas_Irc_A_eco(nb_enr_eco) + T_Mnt_Rap_Irc_A_eco(nb_enr_eco) <> 0 AndAlso (ecart_1 < ecart_min Or ecart_1 > ecart_max) Then
                chaine = "CTRL1 | " &
                            T_NIR_eco(nb_enr_eco) & " | " &
                            T_Nom_Prenom_eco(nb_enr_eco) & " " &
                            T_Prenoms_eco(nb_enr_eco) & " | B.URSSAF TOT : " &
                            T_Mnt_Sal_Rem_eco(nb_enr_eco) &
                            " | B.Irc + SFT + B.CNR : " &
                            (T_Bas_Irc_A_eco(nb_enr_eco) + T_Mnt_Rap_Irc_A_eco(nb_enr_eco) + CDbl(T_Mnt_Indem_Pub_eco(nb_enr_eco)) +
                            T_Bas_Irc_B_eco(nb_enr_eco) + T_Mnt_Rap_Irc_B_eco(nb_enr_eco) + T_Bas_Cont_Cnracl_eco(nb_enr_eco) +
                            T_Bas_Cont_Cnracl_Autre_eco(nb_enr_eco)) &
                            " | Ecart : " & ecart_1
                PrintLine(1, chaine)
            End If

            ' The capped base minus the IRC A base, its rappel and the indemnity amount. For
            ' example, 2000 against 1500 + 0 + 499.50 gives a gap of 0.50, which passes.
            ecart_2 = Math.Round(T_Mnt_Sal_Rem_Urssaf_eco(nb_enr_eco) - (T_Bas_Irc_A_eco(nb_enr_eco) + T_Mnt_Rap_Irc_A_eco(nb_enr_eco) +
                        CDbl(T_Mnt_Indem_Pub_eco(nb_enr_eco))), 2, MidpointRounding.AwayFromZero)
            If T_Bas_Irc_A_eco(nb_enr_eco) + T_Mnt_Rap_Irc_A_eco(nb_enr_eco) <> 0 AndAlso (ecart_2 < ecart_min Or ecart_2 > ecart_max) Then
                chaine = "CTRL2 | " &
                            T_NIR_eco(nb_enr_eco) & " | " &
                            T_Nom_Prenom_eco(nb_enr_eco) & " " &
                            T_Prenoms_eco(nb_enr_eco) & " | B.URSSAF Plaf : " &
                            T_Mnt_Sal_Rem_Urssaf_eco(nb_enr_eco) &
                            " | B.Irc A + SFT : " &
                            (T_Bas_Irc_A_eco(nb_enr_eco) + T_Mnt_Rap_Irc_A_eco(nb_enr_eco) + CDbl(T_Mnt_Indem_Pub_eco(nb_enr_eco))) &
                            " | Ecart : " & ecart_2
                PrintLine(1, chaine)
            End If

            ' CTRL3 has no gating, so an entry with no CNRACL amounts gives 0 and passes. With a
            ' base of 1000 the expected amount is 81.20, and a declared 80.00 gives a gap of 1.20,
            ' which is reported.
            ecart_3 = Math.Round((T_Bas_Ret_Cnracl_eco(nb_enr_eco) + T_Bas_Ret_Cnracl_Autre_eco(nb_enr_eco)) * 0.0812 -
                        (T_Mnt_Ret_Cnracl_Autre_eco(nb_enr_eco) + T_Mnt_Ret_Cnracl_eco(nb_enr_eco)), 2, MidpointRounding.AwayFromZero)
            If ecart_3 < ecart_min Or ecart_3 > ecart_max Then
                chaine = "CTRL3 | " &
                            T_NIR_eco(nb_enr_eco) & " | " &
                            T_Nom_Prenom_eco(nb_enr_eco) & " " &
                            T_Prenoms_eco(nb_enr_eco) & " | Base CNR Ouv : " &
                            (T_Bas_Ret_Cnracl_eco(nb_enr_eco) + T_Bas_Ret_Cnracl_Autre_eco(nb_enr_eco)) &
                            " | Mnt CNR Ouv : " &
                            (T_Mnt_Ret_Cnracl_eco(nb_enr_eco) + T_Mnt_Ret_Cnracl_Autre_eco(nb_enr_eco)) &
                            " | Base CNR x 0,0812 : " &
                            Math.Round((T_Bas_Ret_Cnracl_eco(nb_enr_eco) + T_Bas_Ret_Cnracl_Autre_eco(nb_enr_eco)) * 0.0812, 2, MidpointRounding.AwayFromZero) &
                            " | Ecart : " & ecart_3
                PrintLine(1, chaine)
            End If

            ' The same test as CTRL3 with the contribution bases and a 0.273 factor: a base of
            ' 1000 expects 273.00.
            ecart_4 = Math.Round((T_Bas_Cont_Cnracl_eco(nb_enr_eco) + T_Bas_Cont_Cnracl_Autre_eco(nb_enr_eco)) * 0.273 -
                        (T_Mnt_Cont_Cnracl_Autre_eco(nb_enr_eco) + T_Mnt_Cont_Cnracl_eco(nb_enr_eco)), 2, MidpointRounding.AwayFromZero)
            If ecart_4 < ecart_min Or ecart_4 > ecart_max Then
                chaine = "CTRL4 | " &
                            T_NIR_eco(nb_enr_eco) & " | " &
                            T_Nom_Prenom_eco(nb_enr_eco) & " " &
                            T_Prenoms_eco(nb_enr_eco) & " | Base CNR Pat : " &
                            (T_Bas_Cont_Cnracl_eco(nb_enr_eco) + T_Bas_Cont_Cnracl_Autre_eco(nb_enr_eco)) &
                            " | Mnt CNR Pat : " &
                            (T_Mnt_Cont_Cnracl_eco(nb_enr_eco) + T_Mnt_Cont_Cnracl_Autre_eco(nb_enr_eco)) &
                            " | Base CNR x 0,2730 : " &
                            Math.Round((T_Bas_Cont_Cnracl_eco(nb_enr_eco) + T_Bas_Cont_Cnracl_Autre_eco(nb_enr_eco)) * 0.273, 2, MidpointRounding.AwayFromZero) &
                            " | Ecart : " & ecart_4
                PrintLine(1, chaine)
            End If

            ' CTRL5 and CTRL6 apply the same 0.05 factor to the RAFP base, one against the
            ' cotisation amount and one against the contribution amount. A base of 1000 expects
            ' 50.00 in each.
            ecart_5 = Math.Round(T_Bas_Rafp_eco(nb_enr_eco) * 0.05 - T_Mnt_Cot_Rafp_eco(nb_enr_eco), 2, MidpointRounding.AwayFromZero)
            If ecart_5 < ecart_min Or ecart_5 > ecart_max Then
                chaine = "CTRL5 | " &
                            T_NIR_eco(nb_enr_eco) & " | " &
                            T_Nom_Prenom_eco(nb_enr_eco) & " " &
                            T_Prenoms_eco(nb_enr_eco) & " | Base RAFP : " &
                            T_Bas_Rafp_eco(nb_enr_eco) &
                            " | Mnt RAFP ouv : " &
                            T_Mnt_Cot_Rafp_eco(nb_enr_eco) &
                            " | Base x 0,05 : " &
                            Math.Round(T_Bas_Rafp_eco(nb_enr_eco) * 0.05, 2, MidpointRounding.AwayFromZero) &
                            " | Ecart : " & ecart_5
                PrintLine(1, chaine)
            End If

            ecart_6 = Math.Round(T_Bas_Rafp_eco(nb_enr_eco) * 0.05 - T_Mnt_Cont_Rafp_eco(nb_enr_eco), 2, MidpointRounding.AwayFromZero)
            If ecart_6 < ecart_min Or ecart_6 > ecart_max Then
                chaine = "CTRL6 | " &
                            T_NIR_eco(nb_enr_eco) & " | " &
                            T_Nom_Prenom_eco(nb_enr_eco) & " " &
                            T_Prenoms_eco(nb_enr_eco) & " | Base RAFP : " &
                            T_Bas_Rafp_eco(nb_enr_eco) &
                            " | Mnt RAFP pat : " &
                            T_Mnt_Cont_Rafp_eco(nb_enr_eco) &
                            " | Base x 0,05 : " &
                            Math.Round(T_Bas_Rafp_eco(nb_enr_eco) * 0.05, 2, MidpointRounding.AwayFromZero) &
                            " | Ecart : " & ecart_6
                PrintLine(1, chaine)
            End If
        Next
        ' The report must be closed before Notepad opens it, so that all the lines printed are
        ' written to disk.
        FileClose(1)
        ' Shell starts Notepad without waiting for it to close, so the function returns while the
        ' report is still displayed.
        Shell("notepad.exe " + My.Application.Info.DirectoryPath + "\coherence.txt", AppWinStyle.MaximizedFocus)
    End Function
End Module
