' Computes a weighted count of the ticked check boxes on Form1 and shows it in two text boxes.
' compte_nombre_col_XL resets the counter NOMBRE_COL_XL to zero, then walks CheckBox3 through
' CheckBox97 in order and adds a fixed weight for each box whose state is Checked. It then writes
' the total into TextBox1 and TextBox2. The counter is not local, so its value stays available to
' other code after the call. Because it reads the boxes' current states each time, it has to be
' called again after any box changes for the displayed total to stay current.
Option Strict Off
Option Explicit On

Partial Module fennelix_dadsu

    ''' <summary>
    ''' Callers get the total through NOMBRE_COL_XL and the two text boxes. The body never sets the
    ''' function's own result.
    ''' </summary>
    Public Function compte_nombre_col_XL()
        ' Resetting first makes the result depend only on the boxes' current states. Without it,
        ' each call would add the new weights on top of the previous total: two calls with only
        ' CheckBox9 ticked would show 8 instead of 4.
        NOMBRE_COL_XL = 0
        ' Only the Checked state adds to the total, so a box that is Unchecked or Indeterminate
        ' contributes nothing. Each test is independent, so the order of these lines does not
        ' change the sum.
        If Form1.CheckBox3.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1 'id dads
        If Form1.CheckBox4.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1 'id banque mandatno
        If Form1.CheckBox5.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1 ' fin GUIChecx6ox11().Checkstate
        If Form1.CheckBox6.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1 ' fin GUIChecx6ox11().Checkstate
        If Form1.CheckBox7.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1 'fin banque
        If Form1.CheckBox8.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1 'version
        ' Most boxes add 1, but some add a larger fixed weight. This one adds 4, so ticking
        ' CheckBox3 and CheckBox9 alone gives 1 + 4 = 5.
        If Form1.CheckBox9.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 4 ' entete
        ' At 28, this is the largest single weight in the list. Ticking it together with
        ' CheckBox47 (27) and CheckBox48 (27) already brings the total to 82.
        If Form1.CheckBox10.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 28 ' declaration
        If Form1.CheckBox11.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1 'organisme ' fin bq
        If Form1.CheckBox12.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1 'nom organisme
        ' CheckBox13 weighs 7 and CheckBox14 weighs 3, so the two together add 10.
        If Form1.CheckBox13.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 7 ' adresse
        If Form1.CheckBox14.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 3 'interlocuteur
        If Form1.CheckBox15.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox16.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox17.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1 'lfin banque
        If Form1.CheckBox18.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1 'siret entreprsie
        If Form1.CheckBox19.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1 'version
        ' CheckBox20 adds 5 and CheckBox21 adds 6, which is why the total can grow by more than
        ' the number of ticked boxes.
        If Form1.CheckBox20.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 5 'contact
        If Form1.CheckBox21.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 6 'identite
        If Form1.CheckBox22.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox23.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox24.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 5 ' adreese
        If Form1.CheckBox25.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox26.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox27.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox28.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox29.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox30.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox31.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox32.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox33.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox34.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox35.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox36.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        ' CheckBox37 adds 5 and CheckBox38 adds 4. Every other box from CheckBox25 to CheckBox46
        ' adds 1.
        If Form1.CheckBox37.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 5 'fin adresse
        If Form1.CheckBox38.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 4 'effectif
        If Form1.CheckBox39.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox40.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox41.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox42.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox43.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox44.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox45.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox46.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        ' CheckBox47 and CheckBox48 carry a weight of 27 each, so ticking both adds 54.
        If Form1.CheckBox47.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 27 'individu
        If Form1.CheckBox48.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 27  'org senfice apr 011
        If Form1.CheckBox49.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1  'ID
        If Form1.CheckBox50.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1  'code_org
        If Form1.CheckBox51.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1  'PeriodeVerse
        If Form1.CheckBox52.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1  'Arrordin
        If Form1.CheckBox53.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1 'ID Entreprise
        If Form1.CheckBox54.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1 'code Unique Entreprise
        If Form1.CheckBox55.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1 'ID Salarie()
        If Form1.CheckBox56.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1 'code Unique int
        If Form1.CheckBox57.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1 'Id RA
        If Form1.CheckBox58.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1 'Code unique Retraite
        ' This box adds 12. The boxes after it, up to CheckBox73, add 1 each.
        If Form1.CheckBox59.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 12 ' acturial
        If Form1.CheckBox60.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox61.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox62.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox63.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox64.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox65.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox66.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox67.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox68.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox69.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox70.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox71.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox72.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox73.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        ' From here the weights come in matching pairs: CheckBox74 and CheckBox75 add 2 each,
        ' CheckBox76 and CheckBox77 add 8 each, and CheckBox78 and CheckBox79 add 5 each.
        If Form1.CheckBox74.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 2
        If Form1.CheckBox75.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 2
        If Form1.CheckBox76.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 8
        If Form1.CheckBox77.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 8
        If Form1.CheckBox78.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 5
        If Form1.CheckBox79.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 5
        ' CheckBox80 through CheckBox97 each add 1, so these eighteen boxes contribute between 0
        ' and 18.
        If Form1.CheckBox80.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox81.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox82.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox83.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox84.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox85.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox86.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox87.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox88.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox89.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox90.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox91.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox92.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox93.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox94.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox95.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        If Form1.CheckBox96.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        ' This is the last box tested. With every box from CheckBox3 to CheckBox97 ticked, the
        ' total reaches 240; with none ticked it stays 0. Since every weight is a fixed
        ' non-negative number, the result always lies between those bounds.
        If Form1.CheckBox97.CheckState = System.Windows.Forms.CheckState.Checked Then NOMBRE_COL_XL = NOMBRE_COL_XL + 1
        ' Assigning the number straight to Text relies on Option Strict Off, which lets VB convert
        ' it to a string implicitly. Under Option Strict On, this line would need an explicit
        ' conversion such as CStr.
        Form1.TextBox1.Text = NOMBRE_COL_XL
        ' TextBox2 receives the same total as TextBox1, so both show the identical value after
        ' each call. Changing one of these two lines without the other would make the boxes
        ' disagree.
        Form1.TextBox2.Text = NOMBRE_COL_XL
    End Function
End Module
