''' <summary>
''' Tests the DADS-U checking routines end to end: most tests write a small declaration file to the
''' temp folder, run one routine on it, then check the log that routine leaves in the default
''' Form1's Text1 box, and, for the amount checks, the coherence.txt report written beside the
''' assembly. xUnit builds a new instance for each test, so the constructor reloads the norm, clears
''' the log and deletes the report before every test, and each assertion sees only its own output.
''' All tests share the one default form and its controls. One test edits Param_fennelix.csv and
''' restores it in a Finally block.
''' </summary>
Public Class FennelixTests

    Private ReadOnly Dossier As String = Path.GetDirectoryName(GetType(Form1).Assembly.Location)
    Private ReadOnly Rapport As String = Path.Combine(Dossier, "coherence.txt")

    Public Sub New()
        charge_norme()
        Fenetre.Text1.Text = ""
        ' Deleting the report lets a test check that a run wrote none, and keeps an old report
        ' from being read as this run's output.
        File.Delete(Rapport)
    End Sub

    Private Shared ReadOnly Property Fenetre As Form1
        Get
            ' This is the default instance, so controls set by one test stay set for later tests
            ' that use it.
            Return RALSANOR.My.MyProject.Forms.Form1
        End Get
    End Property

    ' Writes a DADS-U file: the sender's header with the given norm, then the given lines.
    Private Shared Function Dads(ByVal norme As String, ParamArray lignes() As String) As String
        ' A fresh GUID name keeps files from different tests apart.
        Dim chemin As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".txt")
        ' The header gives siren 123456789 and nic 00012, which the emitter check joins as
        ' 12345678900012. Only the norm line varies.
        File.WriteAllLines(chemin, {"S10.G01.00.001.001,'123456789'", "S10.G01.00.001.002,'00012'",
                                    "S10.G01.00.002,'MAIRIE DE TEST'", "S10.G01.00.011,'" & norme & "'"}.Concat(lignes))
        Return chemin
    End Function

    Private Function Verifier(ParamArray lignes() As String) As String()
        ' Every file here uses norm V01X06, the one norm verification_montant accepts.
        verification_montant(Dads("V01X06", lignes))
        Return File.ReadAllLines(Rapport)
    End Function

    <Fact>
    Public Sub ChargeNormeALOuvertureEtSignaleLesClesInconnues()
        Dim csv As String = Path.Combine(Dossier, "Param_fennelix.csv")
        Dim origine As String = File.ReadAllText(csv)
        ' Clearing the norm first proves that showing a new form loads it again.
        NORM_NORME = Nothing
        Using principale As New Form1
            principale.Show()
        End Using
        Assert.Equal("S10.G01.00.011", NORM_NORME)
        ' An empty log means every key in the shipped csv is known.
        Assert.Equal("", Fenetre.Text1.Text)
        Try
            ' A line reads value;key, so this adds key NORM_INCONNU with value X1, logged as
            ' "NORM_INCONNU = X1".
            File.AppendAllText(csv, "X1;NORM_INCONNU" & vbLf)
            charge_norme()
        Finally
            ' Restoring the csv even on failure keeps later tests on the real norm.
            File.WriteAllText(csv, origine)
        End Try
        Assert.Contains("Element inconnu dans la norme : " & vbCrLf & vbCrLf & "NORM_INCONNU = X1", Fenetre.Text1.Text)
    End Sub

    <Fact>
    Public Sub VerificationMontantFusionneLesPeriodesEtEcritLesControles()
        ' The first worker has two periods with the same NIR and matricule, which merge. The
        ' second has one CNR period.
        Dim rapport As String() = Verifier(
            "S30.G01.00.001,'1800175056001'", "S30.G01.00.002,'DUPONT'", "S30.G01.00.003,'JEAN'", "S30.G01.00.019,'M001'",
            "S40.G01.00.001,'01012010'", "S40.G01.00.005,'00012'",
            "S46.G10.00.001,'500.00'", "S46.G10.00.002,'24.20'", "S46.G10.00.003,'25.00'",
            "S40.G01.00.001,'01072010'", "S40.G01.00.005,'00012'",
            "S46.G10.00.001,'500.00'", "S46.G10.00.002,'24.20'", "S46.G10.00.003,'25.00'",
            "S30.G01.00.001,'2850275056002'", "S30.G01.00.002,'MARTIN'", "S30.G01.00.003,'MARIE'", "S30.G01.00.019,'M002'",
            "S40.G01.00.001,'01012010'", "S40.G01.00.005,'00012'",
            "S46.G05.00.001,'161.00'", "S46.G05.00.002,'2000.00'", "S46.G05.00.003,'546.00'", "S46.G05.00.004,'2000.00'")
        Assert.Contains("Emetteur trouvé :  12345678900012" & vbCrLf & "Raison sociale : MAIRIE DE TEST", Fenetre.Text1.Text)
        ' Merged RAFP: base 500+500 = 1000, amount 24.20+24.20 = 48.4 against 1000 x 0,05 = 50,
        ' gap 1.6. CNR: 2000 x 0,0812 = 162.4 against 161, gap 1.4.
        Assert.Equal({"CTRL5 | 1800175056001 | DUPONT JEAN | Base RAFP : 1000 | Mnt RAFP ouv : 48.4 | Base x 0,05 : 50 | Ecart : 1.6",
                      "CTRL3 | 2850275056002 | MARTIN MARIE | Base CNR Ouv : 2000 | Mnt CNR Ouv : 161 | Base CNR x 0,0812 : 162.4 | Ecart : 1.4"},
                     rapport)
    End Sub

    <Fact>
    Public Sub VerificationMontantArreteUneAutreNorme()
        verification_montant(Dads("V01X05", "S30.G01.00.001,'1800175056001'", "S40.G01.00.001,'01012010'", "S46.G10.00.001,'500.00'"))
        ' The wrong norm stops the analysis before any report is opened.
        Assert.EndsWith("Seuls les fichiers à la norme V01X06 sont gérés, votre fichier est à la norme V01X05" & vbCrLf & "ARRET DE L'ANALYSE", Fenetre.Text1.Text)
        Assert.False(File.Exists(Rapport))
    End Sub

    <Fact>
    Public Sub VerificationMontantTolereUnEcartDeUn()
        ' The employee amount 49.00 is exactly 1 from 50 and gives no line, while 48.99 is 1.01
        ' away and does. So a gap of 1 passes and anything above it is reported.
        Assert.Equal({"CTRL6 | 1800175056001 |   | Base RAFP : 1000 | Mnt RAFP pat : 48.99 | Base x 0,05 : 50 | Ecart : 1.01"},
                     Verifier("S30.G01.00.001,'1800175056001'", "S40.G01.00.001,'01012010'", "S40.G01.00.005,'00012'",
                              "S46.G10.00.001,'1000.00'", "S46.G10.00.002,'49.00'", "S46.G10.00.003,'48.99'"))
    End Sub

    <Fact>
    Public Sub VerificationMontantNeFusionnePasSiLeNirOuLeMatriculeChange()
        ' Each period alone is within the tolerance; any two merged would not be.
        Dim rafp As String() = {"S46.G10.00.001,'500.00'", "S46.G10.00.002,'24.20'", "S46.G10.00.003,'25.00'"}
        ' Each period alone: 500 x 0,05 = 25 against 24.20, gap 0.8. The second period's S40
        ' matricule M2, and then the new NIR, must each start a separate total.
        Assert.Empty(Verifier({"S30.G01.00.001,'1800175056001'", "S30.G01.00.019,'M1'", "S40.G01.00.001,'01012010'", "S40.G01.00.005,'00012'"}.Concat(rafp).Concat(
                              {"S40.G01.00.001,'01072010'", "S40.G01.00.005,'00012'", "S40.G01.00.019,'M2'"}).Concat(rafp).Concat(
                              {"S30.G01.00.001,'2850275056002'", "S30.G01.00.019,'M2'", "S40.G01.00.001,'01012010'", "S40.G01.00.005,'00012'"}).Concat(rafp).ToArray()))
    End Sub

    <Fact>
    Public Sub VerificationMontantNeRetientQueLesCodes102Et20()
        ' Only the "102" indemnity balances the gross bases, and only the "20" amount the CNRACL deduction.
        Assert.Empty(Verifier("S30.G01.00.001,'1800175056001'", "S40.G01.00.001,'01012010'", "S40.G01.00.005,'00012'",
                              "S40.G28.05.029.001,'1000.00'", "S40.G28.05.030.001,'1000.00'", "S44.G03.05.001,'800.00'",
                              "S78.G05.00.001,'102'", "S78.G05.00.002,'200.00'", "S78.G05.00.001,'101'", "S78.G05.00.002,'300.00'",
                              "S46.G05.00.002,'1000.00'", "S78.G10.00.001,'20'", "S78.G10.00.002,'81.20'",
                              "S78.G10.00.001,'21'", "S78.G10.00.002,'10.00'"))
    End Sub

    <Fact>
    Public Sub CorrectionFichierNettoieSupprimeEtRecompte()
        ' The input holds an empty line, lowercase names, a digit, double quotes, an empty value
        ' and the lines ending in .007, .009 and S80 .001, which the expected output drops.
        Dim fichier As String = Dads("V01X06", "S10.G01.00.003.007,'75056'", "S30.G01.00.001,'1800175056001'",
                                    "S30.G01.00.002,'Mr Dupont'", "S30.G01.00.003,""Jean2""", "S30.G01.00.004,'D'ARC'", "S30.G01.00.005,", "",
                                    "S20.G01.00.009.007,'75056'", "S30.G01.00.008.007,'75056'", "S80.G01.00.003.001,'BAT A'",
                                    "S80.G01.00.003.007,'75056'", "S80.G01.00.003.009,'PARIS'", "S80.G01.00.003.006,'1 RUE #2'",
                                    "S90.G01.00.001,'99'", "S90.G01.00.002,'1'")
        correction_fichier(fichier)
        ' Twelve lines remain, and the S90.G01.00.001 count is rewritten from 99 to 12 to match.
        Assert.Equal({"S10.G01.00.001.001,'123456789'", "S10.G01.00.001.002,'00012'", "S10.G01.00.002,'MAIRIE DE TEST'",
                      "S10.G01.00.011,'V01X06'", "S30.G01.00.001,'1800175056001'", "S30.G01.00.002,'XDUPONT'",
                      "S30.G01.00.003,'JEANX'", "S30.G01.00.004,'D'ARC'", "S30.G01.00.005,''", "S80.G01.00.003.006,'X RUE XX'",
                      "S90.G01.00.001,'12'", "S90.G01.00.002,'1'"},
                     File.ReadAllLines(Left(fichier, Len(fichier) - 4) & "_corrige.txt"))
        Assert.EndsWith("Un fichier corrigé est disponible.", Fenetre.Text1.Text)
    End Sub

    <Fact>
    Public Sub CompteNombreColXLAdditionneLesPoidsCoches()
        Fenetre.CheckBox3.Checked = True
        Fenetre.CheckBox9.Checked = True
        Fenetre.CheckBox10.Checked = True
        ' The expected 33 is the sum of the weights of boxes 3, 9 and 10. Both text boxes receive
        ' the same total.
        compte_nombre_col_XL()
        Assert.Equal("33", Fenetre.TextBox1.Text)
        Assert.Equal("33", Fenetre.TextBox2.Text)
    End Sub

    <Fact>
    Public Sub EcritureTXTEnregistreLeJournal()
        Dim fichier As String = Path.GetTempFileName()
        Fenetre.Text1.Text = "ligne 1" & vbCrLf & "ligne 2"
        ' Each line of the log becomes one line of the file.
        ecritureTXT(fichier)
        Assert.Equal({"ligne 1", "ligne 2"}, File.ReadAllLines(fichier))
    End Sub

    <Fact>
    Public Sub AnalyseAdresseEtIdentiteNettoientLeChamp()
        Dim adresse As String = "Paris cedex 08 - l'ile"
        Dim identite As String = "Mme L'Ile-2"
        ' Both routines rewrite their argument in place: text is uppercased, and "cedex", "-",
        ' titles and digits become X.
        Analyse_Adresse(adresse)
        Analyse_Identite(identite)
        Assert.Equal("PARIS X 08 X L'ILE", adresse)
        Assert.Equal("XL'ILEXX", identite)
    End Sub

    <Fact>
    Public Sub Split2RendLeMorceauDemande()
        Assert.Equal("b", Split2("a;b;c", ";", 2))
        ' The index counts from 1, and asking past the last piece gives Nothing.
        Assert.Null(Split2("a;b;c", ";", 4))
    End Sub

End Class
