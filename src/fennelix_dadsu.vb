' Holds shared state for the program as public String fields plus one Integer, which any code may
' read or assign, and two helpers. ecritureTXT writes the text of Form1's Text1 control to a file,
' replacing the file's contents. Split2 returns one field of delimited text, chosen by its 1-based
' position, and hides any error. Until some code assigns them, the String fields hold Nothing.
Partial Module fennelix_dadsu
    ''' <summary>
    ''' SOMAR is declared apart from the NORM_ fields, but like them it is public and unassigned
    ''' here, so its value is whatever the last writer stored.
    ''' </summary>
    Public SOMAR As String

    ''' <summary>
    ''' The NORM_ fields are plain public Strings that any code can overwrite between reads. They
    ''' are laid out in blank-line groups, and the order of the groups carries no behaviour.
    ''' </summary>
    Public NORM_SIREN_EMET As String
    Public NORM_NIC_EMET As String
    Public NORM_NOM_EMET As String
    Public NORM_REF_ENVOI As String
    Public NORM_LOGICIEL As String
    Public NORM_EDITEUR As String
    Public NORM_VERSION As String
    Public NORM_CLEF_DADSU_CTL As String

    Public NORM_SERVICE As String
    Public NORM_TYPE_FICHIER As String
    Public NORM_NORME As String

    Public NORM_SIREN_ENTREPRISE As String
    Public NORM_NIC_ETABLISSEMENT As String
    Public NORM_NOM_ETABLISSEMENT As String
    Public NORM_EFF_ETABLISSEMENT As String
    Public NORM_ETAB_SANS_SAL As String
    Public NORM_ASSU_TAXE_SAL As String
    Public NORM_ASSU_TAXE_APPR As String
    Public NORM_BAS_TAXE_APPR As String
    Public NORM_ASSU_CONT_SUP_APPR As String
    Public NORM_BAS_CONT_SUP_APPR As String
    Public NORM_NB_RUB As String
    Public NORM_NB_S20 As String

    Public NORM_NIR As String
    Public NORM_NOM_FAMILLE As String
    Public NORM_PRENOM As String
    Public NORM_NOM_MARITAL As String
    Public NORM_MATRICULE_S30 As String
    Public NORM_DAT_DEB_PER As String
    Public NORM_MOT_DEB_PER As String
    Public NORM_DAT_FIN_PER As String
    Public NORM_MOT_FIN_PER As String
    Public NORM_NIC_SALARIE As String
    Public NORM_CODE_POPULATION As String
    Public NORM_MATRICULE_S40 As String

    Public NORM_PRIV_NATURE_CONTRAT As String
    Public NORM_PRIV_DROIT_CONTRAT As String
    Public NORM_PRIV_INTITULE_CONTRAT As String
    Public NORM_PRIV_PUB_TYPE_FP As String
    Public NORM_PRIV_PUB_STATUT_JUR As String
    Public NORM_PUB_TYPE_FP As String
    Public NORM_PUB_STATUT_JUR As String
    Public NORM_PUB_NATURE_CONTRAT As String
    Public NORM_PUB_CODE_POSSTA As String

    Public NORM_TPS_TRAV As String
    Public NORM_TAUX_TRAV_NUM As String
    Public NORM_TAUX_TRAV_DENOM As String
    Public NORM_TOT_HEU_PAY As String
    Public NORM_TOT_HEU_PAY_SANS_HS As String

    Public NORM_PRIV_MODALITE As String
    Public NORM_PUB_MODALITE As String
    Public NORM_CODE_RISQUE_MALADIE As String
    Public NORM_CODE_RISQUE_AT As String
    Public NORM_CODE_RISQUE_VIE As String
    Public NORM_DELEGATION_MALADIE As String
    Public NORM_EXTENSION_MALADIE As String
    Public NORM_SECTION_AT As String
    Public NORM_RISQUE_AT As String
    Public NORM_CODE_BUREAU As String
    Public NORM_TAUX_AT As String

    Public NORM_TPS_TRAV_PAYE As String
    Public NORM_NB_HEU_PAYE_HS As String
    Public NORM_NB_HEU_PAYE As String

    Public NORM_NB_HEU_TRAV As String
    Public NORM_BAS_BRUT_SS As String
    Public NORM_BAS_PLAF_SS As String
    Public NORM_ITERATION_TYPE_PRIME As String
    Public NORM_MNT_INDEM_PRIV As String
    Public NORM_ITERATION_TYPE_PRIME_PUB As String
    Public NORM_MNT_INDEM_PUB As String
    Public NORM_NB_HEU_TRAV_INSAL As String
    Public NORM_NB_JOU_CET As String

    ''' <summary>
    ''' Each NORM_ITERATION_ field here sits just before a field with the same suffix, such as
    ''' NORM_ITERATION_BAS_BRUT_EXC and NORM_BAS_BRUT_EXC, so the two are meant to be kept side by
    ''' side.
    ''' </summary>
    Public NORM_ITERATION_BAS_BRUT_EXC As String
    Public NORM_BAS_BRUT_EXC As String
    Public NORM_ITERATION_BAS_PLAF_EXC As String
    Public NORM_BAS_PLAF_EXC As String
    Public NORM_BAS_CSG As String
    Public NORM_BAS_CSG_REMP As String
    Public NORM_BAS_BRUT_EXO As String
    Public NORM_BAS_PLAF_EXO As String
    Public NORM_MNT_EXO_COT As String
    Public NORM_ITERATION_MNT_PAT_AVANT As String
    Public NORM_MNT_PAT_AVANT As String
    Public NORM_ITERATION_MNT_SOM_EXO As String
    Public NORM_MNT_SOM_EXO As String
    Public NORM_MNT_RED_HS As String
    Public NORM_MNT_DED_HS As String

    Public NORM_ITERATION_MNT_BRUT_EXO_HS As String
    Public NORM_MNT_BRUT_EXO_HS As String
    Public NORM_NB_HEU_EXO_HS As String

    Public NORM_BAS_BRUT_FISC As String
    Public NORM_MNT_RET_SAL As String
    Public NORM_MNT_CHQ_VAC As String
    Public NORM_MNT_RET_SRC As String
    Public NORM_BAS_TXS_TOT As String
    Public NORM_BAS_TXS_1 As String
    Public NORM_BAS_TXS_2 As String
    Public NORM_MNT_TXS As String
    Public NORM_MNT_NET_IMP As String
    Public NORM_MNT_NET_AUT As String
    Public NORM_MNT_REM_HS_EXO As String
    Public NORM_ITERATION_MNT_AVNT As String
    Public NORM_MNT_AVNT As String
    Public NORM_ITERATION_FRAIS_PROF As String
    Public NORM_MNT_FRAIS_PROF As String
    Public NORM_BAS_IRC_A As String
    Public NORM_BAS_IRC_B As String
    Public NORM_BAS_IRC_MED As String
    Public NORM_MNT_RAP_IRC_A As String
    Public NORM_MNT_RAP_IRC_B As String

    Public NORM_NB_HEU_TRAV_DOM As String
    Public NORM_NB_HS_DED As String
    Public NORM_TAU_TODE As String

    Public NORM_TYPE_BASE_AGIRC As String
    Public NORM_BAS_BRUT_AGIRC As String
    Public NORM_BAS_PLAF_AGIRC As String
    Public NORM_MNT_SOM_ISO_AGIRC As String

    Public NORM_BAS_BRUT_TOT_PREV As String
    Public NORM_BAS_BRUT_PREV As String
    Public NORM_MNT_PREV_A As String
    Public NORM_MNT_PREV_2 As String
    Public NORM_MNT_PREV_B As String
    Public NORM_MNT_PREV_C As String
    Public NORM_MNT_PREV_D As String
    Public NORM_MNT_PREV_D1 As String

    Public NORM_MNT_PREV_COT As String
    Public NORM_ITERATION_BAS_SPEC_COT As String
    Public NORM_BAS_SPEC_COT As String
    Public NORM_TAU_COT_SRE As String
    Public NORM_TAU_CONT_SRE As String
    Public NORM_TAU_SURCOT As String

    Public NORM_BAS_BRUT_CHOM As String
    Public NORM_SAL_BRUT_CHOM As String
    Public NORM_MNT_INACT As String

    Public NORM_MNT_SMIC_FILLON As String
    Public NORM_MNT_REM_FILLON As String
    Public NORM_MNT_RED_FILLON As String
    Public NORM_MNT_SFT As String

    Public NORM_MNT_RET_CNRACL As String
    Public NORM_BAS_RET_CNRACL As String
    Public NORM_MNT_CONT_CNRACL As String
    Public NORM_BAS_CONT_CNRACL As String
    Public NORM_ITERATION_EXO_HS_CNRACL As String
    Public NORM_MNT_EXO_HS_CNRACL As String
    Public NORM_BAS_EXO_HS_CNRACL As String
    Public NORM_ITERATION_CNRACL_AUTRE As String
    Public NORM_MNT_RET_CNRACL_AUTRE As String
    Public NORM_BAS_RET_CNRACL_AUTRE As String
    Public NORM_MNT_CONT_CNRACL_AUTRE As String
    Public NORM_BAS_CONT_CNRACL_AUTRE As String

    Public NORM_BAS_SRE As String
    Public NORM_MNT_NBI_SRE As String
    Public NORM_MNT_SAL_SRE_SURCOT As String
    Public NORM_BAS_SRE_SURCOT As String

    Public NORM_MNT_COT_SRE As String
    Public NORM_MNT_COT_SRE_NBI As String
    Public NORM_MNT_COT_SRE_ISS As String
    Public NORM_MNT_COT_SRE_IMT As String

    Public NORM_MNT_CONT_SRE As String
    Public NORM_MNT_CONT_SRE_NBI As String
    Public NORM_MNT_CONT_SRE_ISS As String
    Public NORM_MNT_CONT_SRE_IMT As String
    Public NORM_MNT_CONT_SRE_ATI As String
    Public NORM_MNT_SURCOT_SRE As String

    Public NORM_MNT_PART_SRE As String
    Public NORM_BAS_RAFP As String
    Public NORM_MNT_COT_RAFP As String
    Public NORM_MNT_CONT_RAFP As String

    ''' <summary>
    ''' Being an Integer, this field starts at 0, whereas the String fields above start at Nothing.
    ''' </summary>
    Public NOMBRE_COL_XL As Integer
    ''' <summary>
    ''' Writes the whole of Form1.Text1.Text as a single line to the file named by fichier. No
    ''' return value is assigned, so callers receive Nothing.
    ''' </summary>
    Public Function ecritureTXT(ByRef fichier As String)
        ' Output mode creates the file or truncates an existing one, so earlier contents are lost.
        ' File number 1 is fixed, so this fails if number 1 is already open elsewhere.
        FileOpen(1, fichier, OpenMode.Output)
        ' PrintLine adds a line terminator after the text, so the file ends with a newline even
        ' when the text box is empty.
        PrintLine(1, Form1.Text1.Text)
        ' Closing releases file number 1 so the next FileOpen on that number can succeed.
        FileClose(1)
    End Function

    ''' <summary>
    ''' Returns the Num-th field of Texte split on Delimiteur, counting from 1. For example,
    ''' Split2("a;b;c", ";", 2) splits into {"a","b","c"} and returns Decoupe(1), which is "b".
    ''' </summary>
    Public Function Split2(ByRef Texte, ByRef Delimiteur, ByRef Num)
        ' Every runtime error is skipped, including an out-of-range index, so a bad position gives
        ' Nothing instead of an exception.
        On Error Resume Next
        Dim Boucle
        Dim Decoupe() As String
        ' Int rounds toward negative infinity, so 2.7 becomes 2 and -1.5 becomes -2. Num is ByRef,
        ' so the caller's variable also receives the rounded value.
        Num = Int(Num)
        Decoupe = Split(Texte, Delimiteur)

        ' Each pass stores the same element, so the result is always Decoupe(Num - 1), whatever
        ' the field count. If Num is 0 or beyond the last field, every assignment fails silently
        ' and Split2 returns Nothing.
        For Boucle = 0 To UBound(Decoupe)
            Split2 = Decoupe(Num - 1)
        Next
    End Function

End Module
