' Rewrites a DADS-U declaration file line by line into a sibling file whose name ends in
' "_corrige.txt", and reports progress on Form1. A first pass only counts the lines, to size the
' progress bar. A second pass splits each line into a rubric code and a quoted value and stores a
' rebuilt line in an array. Values of a listed set of codes go through Analyse_Identite first, a
' few codes and blank lines are dropped, and the S90.G01.00.001 line gets a count in place of its
' value. The stored lines are written out only after the whole input has been read, and both file
' channels are closed in a Finally block.
Option Strict Off
Option Explicit On

Partial Module fennelix_dadsu

    ''' <summary>
    ''' Takes the path of the input file. The path is read but never reassigned here. The result is
    ''' the corrected file on disk, not the return value.
    ''' </summary>
    Function correction_fichier(ByRef fichier As String)

        Dim ligne As String
        Dim code_rubrique As String
        Dim code_ligne As String
        ' Counts the lines kept so far, and so is also the highest filled index of Tableauligne.
        ' It is decremented again when a line is dropped.
        Dim compt As Integer = 0

        ' The first pass on channel 2 exists only to learn the line count for the progress bar.
        ' The lines it reads are discarded.
        FileOpen(2, fichier, OpenMode.Input)
        ' Progress messages are appended to Form1.Text1, so a run adds to any text already shown
        ' there.
        Form1.Text1.Text &= vbNewLine & "Comptage nombre de ligne du Fichier DADS-U" & vbNewLine

        ' Starts at 0, so an empty input gives a count of 0 and a progress bar maximum of 2.
        Dim nbr_ligne As Integer

        Do While (EOF(2) = False)

            ligne = LineInput(2)
            nbr_ligne += 1

        Loop

        Dim Nouvellefichier As String
        Dim Tableauligne() As String

        ' Closing channel 2 here frees that number so it can be reused for the output file further
        ' down.
        FileClose(2)

        Try
            With Form1.ProgressBar1
                .Minimum = 1
                ' The bar starts at 1 and rises by one per line, so after N lines it reaches N+1.
                ' That stays within N+2 as long as the file still has the number of lines counted
                ' in the first pass.
                .Maximum = nbr_ligne + 2
                .Value = 1
                .Step = 1

                FileOpen(1, fichier, OpenMode.Input)
                Form1.Text1.Text &= vbNewLine & "Fichier DADS ouvert" & vbNewLine

                ' Assumes a four-character extension such as ".txt". For example,
                ' "C:\dads\decl.txt" becomes "C:\dads\decl_corrige.txt". A path shorter than four
                ' characters makes Left receive a negative length and throw.
                Nouvellefichier = Left(fichier, Len(fichier) - 4) & "_corrige.txt"

                ' OpenMode.Output creates the corrected file, or empties it if it already exists,
                ' before any line is read.
                FileOpen(2, Nouvellefichier, OpenMode.Output)


                Do While (EOF(1) = False)

                    Form1.ProgressBar1.Value += 1

                    compt += 1

                    ' Grows the buffer by one slot per line read, keeping earlier entries. Index 0
                    ' is never filled, so the output starts at index 1.
                    ReDim Preserve Tableauligne(compt)
                    ligne = LineInput(1)
                    ' Upper-casing the code lets lower-case input match the upper-case Case
                    ' labels. The code is also written back in upper case.
                    code_rubrique = UCase(Split2(ligne, ",", 1))
                    code_ligne = Split2(ligne, ",", 2)
                    ' Strips the first and last character of the value, which are its surrounding
                    ' quotes. "'DUPONT'" has length 8: Right keeps "DUPONT'" and Left keeps "DUPONT".
                    ' A value shorter than two characters, or a missing one, gives an empty value.
                    If Len(code_ligne) < 2 Then code_ligne = "" Else code_ligne = Left(Right(code_ligne, Len(code_ligne) - 1), Len(code_ligne) - 2)

                    ' Each line gets one of four outcomes. Listed codes are passed to
                    ' Analyse_Identite and rebuilt. Some codes and blank lines are dropped. The
                    ' S90.G01.00.001 line gets a count. Everything else is rebuilt unchanged.
                    ' Because Select Case takes the first matching label, a code listed twice only
                    ' ever reaches its first Case.
                    Select Case code_rubrique

                        Case "S10.G01.01.001.002"

                            ' Analyse_Identite is called before the line is rebuilt. The written
                            ' value is whatever code_ligne holds after that call returns.
                            Analyse_Identite(code_ligne)
                            ' Rebuilt lines always wrap the value in single quotes, whatever
                            ' characters surrounded it in the input.
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"

                        Case "S30.G01.00.002"

                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"


                        Case "S30.G01.00.003"

                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"


                        Case "S30.G01.00.004"

                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"


                        Case "S30.G01.00.005"

                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"


                        Case "S30.G01.00.006"

                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"

                        ' The S65, S70, S10, S20, S30, S40 and S80 codes listed below follow the
                        ' same pattern: the value goes through Analyse_Identite and the line is
                        ' rebuilt.
                        Case "S65.G47.60.002.001"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"

                        Case "S65.G47.60.002.002"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"


                        Case "S70.G10.00.002.001"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"

                        Case "S70.G10.00.002.002"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"

                        Case "S10.G01.00.003.001"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"

                        Case "S10.G01.00.003.006"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"
                        Case "S10.G01.00.003.009"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"
                        Case "S10.G01.00.003.012"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"
                        Case "S10.G01.00.003.016"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"
                        Case "S10.G01.00.003.017"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"

                        Case "S20.G01.00.009.001"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"
                        Case "S20.G01.00.009.006"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"
                        Case "S20.G01.00.009.009"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"
                        Case "S20.G01.00.009.012"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"
                        Case "S20.G01.00.009.016"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"
                        Case "S20.G01.00.009.017"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"

                        Case "S20.G05.00.012.001"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"
                        Case "S20.G05.00.012.006"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"
                        Case "S20.G05.00.012.009"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"
                        Case "S20.G05.00.012.012"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"
                        Case "S20.G05.00.012.016"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"
                        Case "S20.G05.00.012.017"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"

                        Case "S20.G01.00.009.001"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"
                        Case "S20.G01.00.009.006"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"
                        Case "S20.G01.00.009.009"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"
                        Case "S20.G01.00.009.012"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"
                        Case "S20.G01.00.009.016"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"
                        Case "S20.G01.00.009.017"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"

                        Case "S30.G01.00.008.001"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"
                        Case "S30.G01.00.008.006"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"
                        Case "S30.G01.00.008.009"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"
                        Case "S30.G01.00.008.012"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"
                        Case "S30.G01.00.008.016"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"
                        Case "S30.G01.00.008.017"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"


                        Case "S40.G05.00.060.001"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"
                        Case "S40.G05.00.060.006"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"
                        Case "S40.G05.00.060.009"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"
                        Case "S40.G05.00.060.012"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"
                        Case "S40.G05.00.060.016"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"
                        Case "S40.G05.00.060.017"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"

                        Case "S65.G47.60.003.001"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"
                        Case "S65.G47.60.003.006"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"
                        Case "S65.G47.60.003.009"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"
                        Case "S65.G47.60.003.012"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"
                        Case "S65.G47.60.003.016"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"
                        Case "S65.G47.60.003.017"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"

                        Case "S70.G10.00.004.001"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"
                        Case "S70.G10.00.004.006"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"
                        Case "S70.G10.00.004.009"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"
                        Case "S70.G10.00.004.012"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"
                        Case "S70.G10.00.004.016"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"
                        Case "S70.G10.00.004.017"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"

                        Case "S80.G01.00.003.006"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"
                        Case "S80.G01.00.003.012"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"
                        Case "S80.G01.00.003.016"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"
                        Case "S80.G01.00.003.017"
                            Analyse_Identite(code_ligne)
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"

                        ' Dropping works by undoing the increment. On the next pass compt returns
                        ' to the same index, the ReDim keeps the same size, and the slot is
                        ' overwritten. If the last line is dropped, its slot lies past compt and
                        ' is never written.
                        Case "S80.G01.00.003.009"
                            compt -= 1
                        ' Each of these codes is dropped from the output the same way.
                        Case "S10.G01.00.003.007"
                            compt -= 1
                        Case "S20.G01.00.009.007"
                            compt -= 1
                        Case "S30.G01.00.008.007"
                            compt -= 1
                        Case "S80.G01.00.003.007"
                            compt -= 1
                        Case "S80.G01.00.003.001"
                            compt -= 1
                        ' A blank line holds no record and is dropped the same way.
                        Case ""
                            compt -= 1

                        ' Replaces the value with the kept-line count plus one. compt already
                        ' counts this line, so if the S90 line is the 50th line kept, the value
                        ' written is '51'. Dropped lines are not counted.
                        Case "S90.G01.00.001"
                            Tableauligne(compt) = code_rubrique & ",'" & CStr(compt + 1) & "'"

                        Case Else
                            ' Codes not listed still pass through the rebuild, so their code is
                            ' upper-cased and the value keeps its first and last characters
                            ' stripped, then re-wrapped in single quotes.
                            Tableauligne(compt) = code_rubrique & ",'" & code_ligne & "'"

                    End Select

                Loop

            End With


            ' Writing happens only after the whole input has been read. A failure while reading
            ' therefore leaves the output file created but empty.
            Dim index As Integer

            ' Runs from 1 because slot 0 is never used. If compt is 0, for example with an empty
            ' input, nothing is written.
            For index = 1 To compt
                PrintLine(2, Tableauligne(index))
            Next
        Finally
            ' Both files are closed here even when reading or writing fails.
            FileClose(1)
            FileClose(2)
        End Try


        ' This is reached only when no exception occurred. After the Finally block, an exception
        ' propagates to the caller, so the message is skipped.
        Form1.Text1.Text &= vbNewLine & "Un fichier corrigé est disponible."


        ' The function has no declared return type and always returns Nothing. Callers learn of
        ' success only through the message and the new file.
        Return Nothing

    End Function


End Module
