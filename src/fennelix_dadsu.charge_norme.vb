Partial Module fennelix_dadsu

#Region "Chargement de la norme"

    ''' <summary>
    ''' Loads every setting of the declaration standard from Param_fennelix.csv into the NORM_
    ''' variables. The function sets no return value, so callers get Nothing; its effect is only on
    ''' those variables and on the main window's text box.
    ''' </summary>
    Function charge_norme()
        ' Holds one raw line of the file at a time. Each pass of the loop overwrites it, and only
        ' the two fields split out of it reach the Select below, so nothing else from the line is
        ' kept.
        Dim lignenorme As String
        ' param carries the full path to FileOpen even though it is typed Object. tmpparam and
        ' clefbalise are both reassigned on every line before the Select reads them, so a field
        ' from an earlier line can never leak into the match for a later one.
        Dim param As Object, tmpparam As String, clefbalise As String


        ' The path is built from the application's own folder, not the working directory, so the
        ' file must sit beside the executable. A missing file makes FileOpen throw, and the
        ' exception leaves this function.
        param = My.Application.Info.DirectoryPath & "\" & "Param_fennelix.csv"

        ' File number 1 is fixed here. If that number is already open elsewhere when this runs,
        ' FileOpen fails.
        FileOpen(1, param, OpenMode.Input)
        ' On an empty file the loop never runs and every setting keeps whatever value it already
        ' had.
        While Not EOF(1)
            ' Each line must hold at least the value and the key separated by ";". Fields after
            ' the second are not read.
            lignenorme = LineInput(1)
            ' The value is taken with index 1 and the key with index 2, so the value comes before
            ' the key on each line.
            tmpparam = Split2(lignenorme, ";", 1)
            ' Both fields come from the same unchanged line. This function does not trim, check or
            ' convert the value anywhere, so whatever Split2 returns for field 1 is exactly what
            ' the matching variable receives.
            clefbalise = Split2(lignenorme, ";", 2)

            ' A key matches only when its text equals a Case label exactly. Extra spaces around it
            ' send the line to Case Else.
            Select Case clefbalise
                ' Select Case runs at most one branch per line and has no fall-through, so each
                ' line of the file changes at most one variable. Lines are matched one at a time,
                ' so keys in the file need not follow the order of these Case labels.
                Case "NORM_SIREN_EMET"
                    NORM_SIREN_EMET = tmpparam
                Case "NORM_NIC_EMET"
                    NORM_NIC_EMET = tmpparam
                ' Worked case: the line "ABC;NORM_NOM_EMET" gives tmpparam "ABC" and clefbalise
                ' "NORM_NOM_EMET", so this branch sets NORM_NOM_EMET to "ABC". No other setting
                ' changes, and the loop moves on to the next line.
                Case "NORM_NOM_EMET"
                    NORM_NOM_EMET = tmpparam
                ' If the same key appears on two lines, its branch runs twice and the later line's
                ' value is the one that stays, because each assignment simply replaces the one
                ' before it.
                Case "NORM_REF_ENVOI"
                    NORM_REF_ENVOI = tmpparam
                Case "NORM_LOGICIEL"
                    NORM_LOGICIEL = tmpparam
                Case "NORM_EDITEUR"
                    NORM_EDITEUR = tmpparam
                Case "NORM_VERSION"
                    NORM_VERSION = tmpparam
                Case "NORM_CLEF_DADSU_CTL"
                    NORM_CLEF_DADSU_CTL = tmpparam
                Case "NORM_SERVICE"
                    NORM_SERVICE = tmpparam
                Case "NORM_TYPE_FICHIER"
                    NORM_TYPE_FICHIER = tmpparam
                Case "NORM_NORME"
                    NORM_NORME = tmpparam
                ' A key that never appears in the file leaves its variable at the value it held
                ' before the call. A second call with a file that lacks some keys therefore mixes
                ' freshly read settings with ones left over from the earlier load.
                Case "NORM_SIREN_ENTREPRISE"
                    NORM_SIREN_ENTREPRISE = tmpparam
                Case "NORM_NIC_ETABLISSEMENT"
                    NORM_NIC_ETABLISSEMENT = tmpparam
                Case "NORM_NOM_ETABLISSEMENT"
                    NORM_NOM_ETABLISSEMENT = tmpparam
                Case "NORM_EFF_ETABLISSEMENT"
                    NORM_EFF_ETABLISSEMENT = tmpparam
                Case "NORM_ETAB_SANS_SAL"
                    NORM_ETAB_SANS_SAL = tmpparam
                Case "NORM_ASSU_TAXE_SAL"
                    NORM_ASSU_TAXE_SAL = tmpparam
                Case "NORM_ASSU_TAXE_APPR"
                    NORM_ASSU_TAXE_APPR = tmpparam
                Case "NORM_BAS_TAXE_APPR"
                    NORM_BAS_TAXE_APPR = tmpparam
                Case "NORM_ASSU_CONT_SUP_APPR"
                    NORM_ASSU_CONT_SUP_APPR = tmpparam
                Case "NORM_BAS_CONT_SUP_APPR"
                    NORM_BAS_CONT_SUP_APPR = tmpparam
                ' Counts like this one are taken from the same text field as every other key. No
                ' numeric parsing or range check happens in this function, and the text from the
                ' file goes straight into the assignment.
                Case "NORM_NB_RUB"
                    NORM_NB_RUB = tmpparam
                Case "NORM_NB_S20"
                    NORM_NB_S20 = tmpparam
                Case "NORM_NIR"
                    NORM_NIR = tmpparam
                Case "NORM_NOM_FAMILLE"
                    NORM_NOM_FAMILLE = tmpparam
                Case "NORM_PRENOM"
                    NORM_PRENOM = tmpparam
                Case "NORM_NOM_MARITAL"
                    NORM_NOM_MARITAL = tmpparam
                Case "NORM_MATRICULE_S30"
                    NORM_MATRICULE_S30 = tmpparam
                ' Date settings get the same treatment. The field text is assigned as read, with
                ' no format check and no check that the start key comes before the end key.
                Case "NORM_DAT_DEB_PER"
                    NORM_DAT_DEB_PER = tmpparam
                Case "NORM_MOT_DEB_PER"
                    NORM_MOT_DEB_PER = tmpparam
                Case "NORM_DAT_FIN_PER"
                    NORM_DAT_FIN_PER = tmpparam
                Case "NORM_MOT_FIN_PER"
                    NORM_MOT_FIN_PER = tmpparam
                Case "NORM_NIC_SALARIE"
                    NORM_NIC_SALARIE = tmpparam
                Case "NORM_CODE_POPULATION"
                    NORM_CODE_POPULATION = tmpparam
                Case "NORM_MATRICULE_S40"
                    NORM_MATRICULE_S40 = tmpparam
                Case "NORM_PRIV_NATURE_CONTRAT"
                    NORM_PRIV_NATURE_CONTRAT = tmpparam
                Case "NORM_PRIV_DROIT_CONTRAT"
                    NORM_PRIV_DROIT_CONTRAT = tmpparam
                Case "NORM_PRIV_INTITULE_CONTRAT"
                    NORM_PRIV_INTITULE_CONTRAT = tmpparam
                Case "NORM_PRIV_PUB_TYPE_FP"
                    NORM_PRIV_PUB_TYPE_FP = tmpparam
                Case "NORM_PRIV_PUB_STATUT_JUR"
                    NORM_PRIV_PUB_STATUT_JUR = tmpparam
                Case "NORM_PUB_TYPE_FP"
                    NORM_PUB_TYPE_FP = tmpparam
                ' NORM_PUB_STATUT_JUR and NORM_PRIV_PUB_STATUT_JUR are separate labels. Select
                ' compares the whole key, not a prefix or a suffix, so a line for one of them
                ' never sets the other.
                Case "NORM_PUB_STATUT_JUR"
                    NORM_PUB_STATUT_JUR = tmpparam
                Case "NORM_PUB_NATURE_CONTRAT"
                    NORM_PUB_NATURE_CONTRAT = tmpparam
                Case "NORM_PUB_CODE_POSSTA"
                    NORM_PUB_CODE_POSSTA = tmpparam
                Case "NORM_TPS_TRAV"
                    NORM_TPS_TRAV = tmpparam
                Case "NORM_TAUX_TRAV_NUM"
                    NORM_TAUX_TRAV_NUM = tmpparam
                Case "NORM_TAUX_TRAV_DENOM"
                    NORM_TAUX_TRAV_DENOM = tmpparam
                Case "NORM_TOT_HEU_PAY"
                    NORM_TOT_HEU_PAY = tmpparam
                Case "NORM_TOT_HEU_PAY_SANS_HS"
                    NORM_TOT_HEU_PAY_SANS_HS = tmpparam
                Case "NORM_PRIV_MODALITE"
                    NORM_PRIV_MODALITE = tmpparam
                Case "NORM_PUB_MODALITE"
                    NORM_PUB_MODALITE = tmpparam
                ' Every branch follows one pattern: one label, one variable with the same name,
                ' and one assignment. Because label and variable share a name, a key reported
                ' through Case Else can be matched by eye to the variable it was meant to set.
                Case "NORM_CODE_RISQUE_MALADIE"
                    NORM_CODE_RISQUE_MALADIE = tmpparam
                Case "NORM_CODE_RISQUE_AT"
                    NORM_CODE_RISQUE_AT = tmpparam
                Case "NORM_CODE_RISQUE_VIE"
                    NORM_CODE_RISQUE_VIE = tmpparam
                Case "NORM_DELEGATION_MALADIE"
                    NORM_DELEGATION_MALADIE = tmpparam
                Case "NORM_EXTENSION_MALADIE"
                    NORM_EXTENSION_MALADIE = tmpparam
                Case "NORM_SECTION_AT"
                    NORM_SECTION_AT = tmpparam
                Case "NORM_RISQUE_AT"
                    NORM_RISQUE_AT = tmpparam
                Case "NORM_CODE_BUREAU"
                    NORM_CODE_BUREAU = tmpparam
                Case "NORM_TAUX_AT"
                    NORM_TAUX_AT = tmpparam
                Case "NORM_TPS_TRAV_PAYE"
                    NORM_TPS_TRAV_PAYE = tmpparam
                Case "NORM_NB_HEU_PAYE_HS"
                    NORM_NB_HEU_PAYE_HS = tmpparam
                Case "NORM_NB_HEU_PAYE"
                    NORM_NB_HEU_PAYE = tmpparam
                Case "NORM_NB_HEU_TRAV"
                    NORM_NB_HEU_TRAV = tmpparam
                Case "NORM_BAS_BRUT_SS"
                    NORM_BAS_BRUT_SS = tmpparam
                Case "NORM_BAS_PLAF_SS"
                    NORM_BAS_PLAF_SS = tmpparam
                ' Each NORM_ITERATION_ key is a setting of its own with its own branch. Nothing
                ' here checks that it appears together with the amount key that follows it, so
                ' either one can be present in the file without the other.
                Case "NORM_ITERATION_TYPE_PRIME"
                    NORM_ITERATION_TYPE_PRIME = tmpparam
                Case "NORM_MNT_INDEM_PRIV"
                    NORM_MNT_INDEM_PRIV = tmpparam
                Case "NORM_ITERATION_TYPE_PRIME_PUB"
                    NORM_ITERATION_TYPE_PRIME_PUB = tmpparam
                Case "NORM_MNT_INDEM_PUB"
                    NORM_MNT_INDEM_PUB = tmpparam
                Case "NORM_NB_HEU_TRAV_INSAL"
                    NORM_NB_HEU_TRAV_INSAL = tmpparam
                Case "NORM_NB_JOU_CET"
                    NORM_NB_JOU_CET = tmpparam
                Case "NORM_ITERATION_BAS_BRUT_EXC"
                    NORM_ITERATION_BAS_BRUT_EXC = tmpparam
                Case "NORM_BAS_BRUT_EXC"
                    NORM_BAS_BRUT_EXC = tmpparam
                Case "NORM_ITERATION_BAS_PLAF_EXC"
                    NORM_ITERATION_BAS_PLAF_EXC = tmpparam
                Case "NORM_BAS_PLAF_EXC"
                    NORM_BAS_PLAF_EXC = tmpparam
                Case "NORM_BAS_CSG"
                    NORM_BAS_CSG = tmpparam
                Case "NORM_BAS_CSG_REMP"
                    NORM_BAS_CSG_REMP = tmpparam
                Case "NORM_BAS_BRUT_EXO"
                    NORM_BAS_BRUT_EXO = tmpparam
                Case "NORM_BAS_PLAF_EXO"
                    NORM_BAS_PLAF_EXO = tmpparam
                Case "NORM_MNT_EXO_COT"
                    NORM_MNT_EXO_COT = tmpparam
                ' The key text is used only to pick a branch and for the unknown-key report. It is
                ' never stored, so after the loop no record remains of which keys the file
                ' actually held.
                Case "NORM_ITERATION_MNT_PAT_AVANT"
                    NORM_ITERATION_MNT_PAT_AVANT = tmpparam
                Case "NORM_MNT_PAT_AVANT"
                    NORM_MNT_PAT_AVANT = tmpparam
                Case "NORM_ITERATION_MNT_SOM_EXO"
                    NORM_ITERATION_MNT_SOM_EXO = tmpparam
                Case "NORM_MNT_SOM_EXO"
                    NORM_MNT_SOM_EXO = tmpparam
                Case "NORM_MNT_RED_HS"
                    NORM_MNT_RED_HS = tmpparam
                Case "NORM_MNT_DED_HS"
                    NORM_MNT_DED_HS = tmpparam
                Case "NORM_ITERATION_MNT_BRUT_EXO_HS"
                    NORM_ITERATION_MNT_BRUT_EXO_HS = tmpparam
                Case "NORM_MNT_BRUT_EXO_HS"
                    NORM_MNT_BRUT_EXO_HS = tmpparam
                Case "NORM_NB_HEU_EXO_HS"
                    NORM_NB_HEU_EXO_HS = tmpparam
                Case "NORM_BAS_BRUT_FISC"
                    NORM_BAS_BRUT_FISC = tmpparam
                Case "NORM_MNT_RET_SAL"
                    NORM_MNT_RET_SAL = tmpparam
                Case "NORM_MNT_CHQ_VAC"
                    NORM_MNT_CHQ_VAC = tmpparam
                Case "NORM_MNT_RET_SRC"
                    NORM_MNT_RET_SRC = tmpparam
                Case "NORM_BAS_TXS_TOT"
                    NORM_BAS_TXS_TOT = tmpparam
                Case "NORM_BAS_TXS_1"
                    NORM_BAS_TXS_1 = tmpparam
                Case "NORM_BAS_TXS_2"
                    NORM_BAS_TXS_2 = tmpparam
                Case "NORM_MNT_TXS"
                    NORM_MNT_TXS = tmpparam
                Case "NORM_MNT_NET_IMP"
                    NORM_MNT_NET_IMP = tmpparam
                Case "NORM_MNT_NET_AUT"
                    NORM_MNT_NET_AUT = tmpparam
                Case "NORM_MNT_REM_HS_EXO"
                    NORM_MNT_REM_HS_EXO = tmpparam
                Case "NORM_ITERATION_MNT_AVNT"
                    NORM_ITERATION_MNT_AVNT = tmpparam
                Case "NORM_MNT_AVNT"
                    NORM_MNT_AVNT = tmpparam
                Case "NORM_ITERATION_FRAIS_PROF"
                    NORM_ITERATION_FRAIS_PROF = tmpparam
                Case "NORM_MNT_FRAIS_PROF"
                    NORM_MNT_FRAIS_PROF = tmpparam
                ' The _A, _B and _MED keys differ only in their last characters. A typo there
                ' sends the line to Case Else rather than to a neighbouring branch, so the value
                ' is reported and not stored.
                Case "NORM_BAS_IRC_A"
                    NORM_BAS_IRC_A = tmpparam
                Case "NORM_BAS_IRC_B"
                    NORM_BAS_IRC_B = tmpparam
                Case "NORM_BAS_IRC_MED"
                    NORM_BAS_IRC_MED = tmpparam
                Case "NORM_MNT_RAP_IRC_A"
                    NORM_MNT_RAP_IRC_A = tmpparam
                Case "NORM_MNT_RAP_IRC_B"
                    NORM_MNT_RAP_IRC_B = tmpparam
                Case "NORM_NB_HEU_TRAV_DOM"
                    NORM_NB_HEU_TRAV_DOM = tmpparam
                Case "NORM_NB_HS_DED"
                    NORM_NB_HS_DED = tmpparam
                Case "NORM_TAU_TODE"
                    NORM_TAU_TODE = tmpparam
                Case "NORM_TYPE_BASE_AGIRC"
                    NORM_TYPE_BASE_AGIRC = tmpparam
                Case "NORM_BAS_BRUT_AGIRC"
                    NORM_BAS_BRUT_AGIRC = tmpparam
                Case "NORM_BAS_PLAF_AGIRC"
                    NORM_BAS_PLAF_AGIRC = tmpparam
                Case "NORM_MNT_SOM_ISO_AGIRC"
                    NORM_MNT_SOM_ISO_AGIRC = tmpparam
                ' A branch writes into the shared module variable at once, before the rest of the
                ' file is read. If a later line makes the read throw, the settings loaded up to
                ' that point stay set.
                Case "NORM_BAS_BRUT_TOT_PREV"
                    NORM_BAS_BRUT_TOT_PREV = tmpparam
                Case "NORM_BAS_BRUT_PREV"
                    NORM_BAS_BRUT_PREV = tmpparam
                Case "NORM_MNT_PREV_A"
                    NORM_MNT_PREV_A = tmpparam
                Case "NORM_MNT_PREV_2"
                    NORM_MNT_PREV_2 = tmpparam
                Case "NORM_MNT_PREV_B"
                    NORM_MNT_PREV_B = tmpparam
                Case "NORM_MNT_PREV_C"
                    NORM_MNT_PREV_C = tmpparam
                Case "NORM_MNT_PREV_D"
                    NORM_MNT_PREV_D = tmpparam
                Case "NORM_MNT_PREV_D1"
                    NORM_MNT_PREV_D1 = tmpparam
                Case "NORM_MNT_PREV_COT"
                    NORM_MNT_PREV_COT = tmpparam
                Case "NORM_ITERATION_BAS_SPEC_COT"
                    NORM_ITERATION_BAS_SPEC_COT = tmpparam
                Case "NORM_BAS_SPEC_COT"
                    NORM_BAS_SPEC_COT = tmpparam
                Case "NORM_TAU_COT_SRE"
                    NORM_TAU_COT_SRE = tmpparam
                Case "NORM_TAU_CONT_SRE"
                    NORM_TAU_CONT_SRE = tmpparam
                Case "NORM_TAU_SURCOT"
                    NORM_TAU_SURCOT = tmpparam
                Case "NORM_BAS_BRUT_CHOM"
                    NORM_BAS_BRUT_CHOM = tmpparam
                Case "NORM_SAL_BRUT_CHOM"
                    NORM_SAL_BRUT_CHOM = tmpparam
                Case "NORM_MNT_INACT"
                    NORM_MNT_INACT = tmpparam
                Case "NORM_MNT_SMIC_FILLON"
                    NORM_MNT_SMIC_FILLON = tmpparam
                Case "NORM_MNT_REM_FILLON"
                    NORM_MNT_REM_FILLON = tmpparam
                Case "NORM_MNT_RED_FILLON"
                    NORM_MNT_RED_FILLON = tmpparam
                Case "NORM_MNT_SFT"
                    NORM_MNT_SFT = tmpparam
                ' The plain CNRACL keys and their _AUTRE counterparts are distinct whole strings.
                ' A line for NORM_MNT_RET_CNRACL never touches NORM_MNT_RET_CNRACL_AUTRE, and the
                ' reverse also holds.
                Case "NORM_MNT_RET_CNRACL"
                    NORM_MNT_RET_CNRACL = tmpparam
                Case "NORM_BAS_RET_CNRACL"
                    NORM_BAS_RET_CNRACL = tmpparam
                Case "NORM_MNT_CONT_CNRACL"
                    NORM_MNT_CONT_CNRACL = tmpparam
                Case "NORM_BAS_CONT_CNRACL"
                    NORM_BAS_CONT_CNRACL = tmpparam
                Case "NORM_ITERATION_EXO_HS_CNRACL"
                    NORM_ITERATION_EXO_HS_CNRACL = tmpparam
                Case "NORM_MNT_EXO_HS_CNRACL"
                    NORM_MNT_EXO_HS_CNRACL = tmpparam
                Case "NORM_BAS_EXO_HS_CNRACL"
                    NORM_BAS_EXO_HS_CNRACL = tmpparam
                Case "NORM_ITERATION_CNRACL_AUTRE"
                    NORM_ITERATION_CNRACL_AUTRE = tmpparam
                Case "NORM_MNT_RET_CNRACL_AUTRE"
                    NORM_MNT_RET_CNRACL_AUTRE = tmpparam
                Case "NORM_BAS_RET_CNRACL_AUTRE"
                    NORM_BAS_RET_CNRACL_AUTRE = tmpparam
                Case "NORM_MNT_CONT_CNRACL_AUTRE"
                    NORM_MNT_CONT_CNRACL_AUTRE = tmpparam
                Case "NORM_BAS_CONT_CNRACL_AUTRE"
                    NORM_BAS_CONT_CNRACL_AUTRE = tmpparam
                ' The keys from here on are read like all the others. Each line sets one variable
                ' from its own value only, and no branch reads or depends on any other NORM_
                ' variable.
                Case "NORM_BAS_SRE"
                    NORM_BAS_SRE = tmpparam
                Case "NORM_MNT_NBI_SRE"
                    NORM_MNT_NBI_SRE = tmpparam
                Case "NORM_MNT_SAL_SRE_SURCOT"
                    NORM_MNT_SAL_SRE_SURCOT = tmpparam
                Case "NORM_BAS_SRE_SURCOT"
                    NORM_BAS_SRE_SURCOT = tmpparam
                ' The NBI, ISS, IMT and ATI variants are read from one line each into separate
                ' variables. Nothing here adds them together or relates one to another.
                Case "NORM_MNT_COT_SRE"
                    NORM_MNT_COT_SRE = tmpparam
                Case "NORM_MNT_COT_SRE_NBI"
                    NORM_MNT_COT_SRE_NBI = tmpparam
                Case "NORM_MNT_COT_SRE_ISS"
                    NORM_MNT_COT_SRE_ISS = tmpparam
                Case "NORM_MNT_COT_SRE_IMT"
                    NORM_MNT_COT_SRE_IMT = tmpparam
                Case "NORM_MNT_CONT_SRE"
                    NORM_MNT_CONT_SRE = tmpparam
                Case "NORM_MNT_CONT_SRE_NBI"
                    NORM_MNT_CONT_SRE_NBI = tmpparam
                Case "NORM_MNT_CONT_SRE_ISS"
                    NORM_MNT_CONT_SRE_ISS = tmpparam
                Case "NORM_MNT_CONT_SRE_IMT"
                    NORM_MNT_CONT_SRE_IMT = tmpparam
                Case "NORM_MNT_CONT_SRE_ATI"
                    NORM_MNT_CONT_SRE_ATI = tmpparam
                Case "NORM_MNT_SURCOT_SRE"
                    NORM_MNT_SURCOT_SRE = tmpparam
                Case "NORM_MNT_PART_SRE"
                    NORM_MNT_PART_SRE = tmpparam
                Case "NORM_BAS_RAFP"
                    NORM_BAS_RAFP = tmpparam
                Case "NORM_MNT_COT_RAFP"
                    NORM_MNT_COT_RAFP = tmpparam
                Case "NORM_MNT_CONT_RAFP"
                    ' This is the last known key. Supporting a new setting takes a new Case here
                    ' as well as the variable it fills; a key added only to the file goes to Case
                    ' Else and is reported but not stored.
                    NORM_MNT_CONT_RAFP = tmpparam
                ' Any line whose key matches no Case ends up here, such as a heading row, a blank
                ' line or a misspelt key. The line is reported and skipped, and reading goes on
                ' with the next line.
                Case Else
                    ' Each unknown key adds two blank lines and a heading to the main window's
                    ' text box. Earlier text is kept, so repeated loads keep growing it.
                    Form1.Text1.Text = Form1.Text1.Text & vbCrLf & vbCrLf & "Element inconnu dans la norme : "
                    ' Worked case: the unknown line "x;NORM_XYZ" appends two line breaks, the
                    ' heading, two more line breaks and then "NORM_XYZ = x". The heading and the
                    ' key it names therefore always arrive together as one block.
                    Form1.Text1.Text = Form1.Text1.Text & vbCrLf & vbCrLf & clefbalise & " = " & tmpparam
            End Select
        End While
        ' Releases file number 1 for later use. This is reached only when the loop ends normally.
        ' An exception while reading skips it, and the number then stays open.
        FileClose(1)


    End Function
#End Region

End Module
