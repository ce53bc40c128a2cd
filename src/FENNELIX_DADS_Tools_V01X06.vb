' Rewrites address and identity field values in place so that each character or token the code
' treats as disallowed becomes the letter X. Each function upper-cases its ByRef argument, then
' runs a fixed chain of Replace calls, each one feeding the next. The caller reads the result back
' from the variable it passed, not from the return value. The two chains differ: addresses keep
' digits but lose the token CEDEX and doubled apostrophes, while identities lose digits and the
' prefixes MR, MME and MELLE when followed by a space. The two functions share no state.
Partial Module fennelix_dadsu

    ''' <summary>
    ''' The return value is never assigned, so the call itself yields Nothing and the cleaned text
    ''' comes back only through Valeur_Rubrique. Example: "12 rue du port, cedex" becomes "12 RUE DU
    ''' PORT, CEDEX", then "12 RUE DU PORT, X" after the CEDEX step, then "12 RUE DU PORTX X" after
    ''' the comma step, while the digits survive.
    ''' </summary>
    Public Function Analyse_Adresse(ByRef Valeur_Rubrique As String)
        ' Upper-casing must come first because the CEDEX replacement is case-sensitive, so a
        ' lower-case "cedex" would otherwise pass through untouched.
        Valeur_Rubrique = UCase(Valeur_Rubrique)
        Valeur_Rubrique = Replace(Valeur_Rubrique, "CEDEX", "X")
        Const Caracteres_Interdits As String = """"
        ' The constant holds a single double-quote character, because VB writes one quote inside a
        ' literal as two.
        Valeur_Rubrique = Replace(Valeur_Rubrique, Caracteres_Interdits, "X")
        ' Only a pair of apostrophes is matched, so a single apostrophe as in L'EGLISE is kept.
        ' Four apostrophes in a row become "XX" because the matches do not overlap.
        Valeur_Rubrique = Replace(Valeur_Rubrique, "''", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "!", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "#", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "$", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "%", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "&", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "(", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, ")", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "*", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "+", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, ",", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, ".", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "/", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, ":", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, ";", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "<", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "=", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, ">", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "?", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "@", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "[", "X")
        ' VB string literals have no escape sequences, so "\" here is one backslash.
        Valeur_Rubrique = Replace(Valeur_Rubrique, "\", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "]", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "^", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "_", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "`", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "{", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "|", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "}", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "~", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "¡", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "¢", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "£", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "¤", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "¥", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "¦", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "§", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "¨", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "©", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "ª", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "«", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "¬", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "®", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "¯", "X")
        ' The hyphen is replaced, so a compound name such as SAINT-DENIS comes out as SAINTXDENIS.
        Valeur_Rubrique = Replace(Valeur_Rubrique, "-", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "°", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "±", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "²", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "³", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "´", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "µ", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "¶", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "·", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "¸", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "¹", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "º", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "»", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "¼", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "½", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "¾", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "¿", "X")
        ' These letters are replaced, but accented letters such as É, È or Ç are not in the list
        ' and pass through unchanged.
        Valeur_Rubrique = Replace(Valeur_Rubrique, "Æ", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "Ð", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "Ø", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "Þ", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "ß", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "æ", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "ð", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "ø", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "þ", "X")
        ' This step runs last, so it sees the string after every other substitution. Each
        ' non-overlapping pair of spaces collapses into one X, so three spaces become "X " and
        ' four become "XX", while single spaces are kept.
        Valeur_Rubrique = Replace(Valeur_Rubrique, "  ", "X")
    End Function

    ''' <summary>
    ''' This function follows the same contract as Analyse_Adresse: the result comes back only
    ''' through the ByRef argument and the return value is never assigned. Example: "mme jean-paul
    ''' 2" becomes "XJEAN-PAUL 2" after the title steps, "XJEANXPAUL 2" after the hyphen step and
    ''' "XJEANXPAUL X" after the digit steps.
    ''' </summary>
    Public Function Analyse_Identite(ByRef Valeur_Rubrique As String)
        ' Each of the three title steps upper-cases again before matching. The match includes the
        ' trailing space, so "MR" at the end of the text or followed by a period is not caught
        ' here; the later period step turns "MR." into "MRX" instead.
        Valeur_Rubrique = Replace(UCase(Valeur_Rubrique), "MR ", "X")
        Valeur_Rubrique = Replace(UCase(Valeur_Rubrique), "MME ", "X")
        Valeur_Rubrique = Replace(UCase(Valeur_Rubrique), "MELLE ", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "!", "X")
        Const Caracteres_Interdits As String = """"
        Valeur_Rubrique = Replace(Valeur_Rubrique, Caracteres_Interdits, "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "#", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "$", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "%", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "&", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "(", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, ")", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "*", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "+", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, ",", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, ".", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "/", "X")
        ' Unlike the address chain, digits 0 to 9 are each replaced one by one, so any number in a
        ' name becomes a run of X; for example "12" becomes "XX".
        Valeur_Rubrique = Replace(Valeur_Rubrique, "0", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "1", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "2", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "3", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "4", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "5", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "6", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "7", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "8", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "9", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, ":", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, ";", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "<", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "=", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, ">", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "?", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "@", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "[", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "\", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "]", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "^", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "_", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "`", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "{", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "|", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "}", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "~", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "¡", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "¢", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "£", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "¤", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "¥", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "¦", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "§", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "¨", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "©", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "ª", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "«", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "¬", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "®", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "¯", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "-", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "°", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "±", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "²", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "³", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "´", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "µ", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "¶", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "·", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "¸", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "¹", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "º", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "»", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "¼", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "½", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "¾", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "¿", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "Æ", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "Ð", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "Ø", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "Þ", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "ß", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "æ", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "ð", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "ø", "X")
        Valeur_Rubrique = Replace(Valeur_Rubrique, "þ", "X")
        ' As in the address chain, doubled spaces collapse pairwise into X. This chain has no
        ' CEDEX or doubled-apostrophe step, so apostrophes in names pass through.
        Valeur_Rubrique = Replace(Valeur_Rubrique, "  ", "X")
    End Function

End Module
Module UpgradeSupport
    ''' <summary>
    ''' The instance is created once, when the module is first accessed, through the Excel interop
    ''' GlobalClass coclass, so it needs the Excel COM components to be present. A failure there
    ''' surfaces as a TypeInitializationException on first use of the module. Being Friend, the
    ''' field is visible to all code in the same assembly.
    ''' </summary>
    Friend ExcelGlobal_definst As Microsoft.Office.Interop.Excel.Global = New Microsoft.Office.Interop.Excel.GlobalClass
End Module
