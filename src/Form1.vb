''' <summary>
''' Routes form events to module procedures: loading calls charge_norme and each button starts one
''' job. File jobs run only after the dialog returns OK, so Cancel does nothing.
''' </summary>
Public Class Form1

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        charge_norme()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then verification_montant(OpenFileDialog1.FileName)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The chosen file is only read, and the result goes to a copy ending in "_corrige.txt".
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then correction_fichier(OpenFileDialog1.FileName)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Recounts from the current check boxes and shows the total in TextBox1 and TextBox2.
        compte_nombre_col_XL()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then ecritureTXT(SaveFileDialog1.FileName)
    End Sub

End Class
