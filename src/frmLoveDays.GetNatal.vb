' Reads a person's natal planet positions from a yearly ephemeris table and stores them on the
' form as one fixed-layout string. GetNatal turns the birth date into the table's padded date key
' and opens that year's .N file in the ephemeris folder under the application directory. It finds
' the row for that date and the next dated row, then blends the two days for each of ten bodies
' with GMTvar or GMTvar2, using the shared birth percent. Person 1 uses GMTvar, sngGMTBirthPercent
' and NatalArr, and any other value uses GMTvar2, sngGMTBirthPercent2 and NatalArr2. A missing
' date row or any runtime error shows a message and ends the whole application.
Partial Public Class frmLoveDays
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' BirthDate is read as a two-digit month, day and year at positions 1, 4 and 7, as in
    ''' "07/04/65". Person selects the blend function, the percent and the field that receives the
    ''' result.
    ''' </summary>
    Private Sub GetNatal(ByVal BirthDate As String, ByVal Person As Integer)

        Dim Y As String
        Dim X As String
        Dim Line As String
        Dim FileStr As System.IO.StreamReader
        Dim degSUN, degSUNMIN As String
        Dim degMOO, degMOOMIN As String
        Dim degMER, degMERMIN As String
        Dim degVEN, degVENMIN As String
        Dim degMAR, degMARMIN As String
        Dim degJUP, degJUPMIN As String
        Dim degSAT, degSATMIN As String
        Dim degURA, degURAMIN As String
        Dim degNEP, degNEPMIN As String
        Dim degPLU, degPLUMIN As String
        Dim ReadLine1, ReadLine2 As String
        Dim ReadLine3, ReadLine4 As String
        Dim Node1, Node2 As String
        Dim SUNDEG1, SUNDEG2 As Double
        Dim MOODEG1, MOODEG2 As Double
        Dim MERDEG1, MERDEG2 As Double
        Dim VENDEG1, VENDEG2 As Double
        Dim MARDEG1, MARDEG2 As Double
        Dim JUPDEG1, JUPDEG2 As Double
        Dim SATDEG1, SATDEG2 As Double
        Dim URADEG1, URADEG2 As Double
        Dim NEPDEG1, NEPDEG2 As Double
        Dim PLUDEG1, PLUDEG2 As Double
        Dim SUNDEG, MOODEG, MERDEG, VENDEG, MARDEG As Double
        Dim JUPDEG, SATDEG, URADEG, NEPDEG, PLUDEG As Double

        Dim SUN As Object = 0
        Dim MOO As Object = 0
        Dim MER As Object = 0
        Dim VEN As Object = 0
        Dim MAR As Object = 0
        Dim JUP As Object = 0
        Dim SAT As Object = 0
        Dim URA As Object = 0
        Dim NEP As Object = 0
        Dim PLU As Object = 0

        ' Rows start at 78 characters, the width through Pluto's minutes field, which is the last
        ' column read from a row.
        ReadLine1 = Space(78)
        ReadLine2 = Space(78)
        degSUN = Space(2)
        degMOO = Space(2)
        degMER = Space(2)
        degVEN = Space(2)
        degMAR = Space(2)
        degJUP = Space(2)
        degSAT = Space(2)
        degURA = Space(2)
        degNEP = Space(2)
        degPLU = Space(2)

        ' From here on, any runtime error jumps to Err_. This includes a table path that cannot be
        ' opened or a field that CDbl cannot convert, and Err_ ends the application.
        On Error GoTo Err_

        ' The separator test looks at the shared strGMTBirthDate, while the replacement is made in
        ' BirthDate. So "07.04.65" becomes "07/04/65" only when strGMTBirthDate holds the same
        ' separator.
        If InStr(strGMTBirthDate, ".") Then BirthDate = Replace(BirthDate, ".", "/")
        If InStr(strGMTBirthDate, "-") Then BirthDate = Replace(BirthDate, "-", "/")
        X = BirthDate
        ' A month tens digit of 0 is blanked, so "07/04/65" becomes " 7/04/65". The key must equal
        ' the first 8 characters of a table row exactly.
        If Mid(X, 1, 1) = "0" Then X = " " & Mid(X, 2)
        ' A tens digit of 0 is blanked as in the table. Years 00-19 are read as 2000s, and any other
        ' leading digit means 1900s. "01/15/05" becomes " 1/15/ 5" and opens 2005.N, " 1/ 5/15"
        ' opens 2015.N, while "07/04/65" opens 1965.N.
        If Mid(X, 7, 1) = "0" Then
            X = Mid(X, 1, 6) & " " & Mid(X, 8)
        End If
        If Mid(X, 7, 1) = " " Or Mid(X, 7, 1) = "0" Or Mid(X, 7, 1) = "1" Then Y = "20" Else Y = "19"
        ' When the year's tens digit was blanked, the file name puts the 0 back. Otherwise both
        ' year digits are copied into the name.
        If Mid(X, 7, 1) = " " Then
            FileStr = New System.IO.StreamReader(My.Application.Info.DirectoryPath & "\ephemeris\" & Y & "0" & Mid(X, 8, 1) & ".N")
        Else
            FileStr = New System.IO.StreamReader(My.Application.Info.DirectoryPath & "\ephemeris\" & Y & Mid(X, 7, 2) & ".N")
        End If
        ' Rows are scanned until the first 8 characters equal the key. If no row matches,
        ' ReadLine1 is left holding the file's last row.
        Do While FileStr.EndOfStream = False
            ReadLine1 = FileStr.ReadLine
            If X = Microsoft.VisualBasic.Left(ReadLine1, 8) Then Exit Do
        Loop
        ' Reaching the end here means either the match was the last row or nothing matched. Only
        ' 31 December is accepted, and it uses the same row as both days. Any other date shows
        ' error 21, and End stops the program.
        If FileStr.EndOfStream Then
            If DateAndTime.Day(X) = 31 And Month(X) = 12 Then ' for interpolation.  Otherwise Error
                ReadLine2 = ReadLine1
            Else
                MsgBox("*** Error 21  " & ErrorMessage & vbCrLf)
                End
            End If
        Else
            ' The row after the match becomes the second day. One empty line is skipped first,
            ' because Substring(1,1) needs at least two characters. After that, rows whose second
            ' character is not a digit, such as headings, are passed over until a dated row
            ' appears. Running out of rows gives error 22 and ends the program.
            ReadLine2 = FileStr.ReadLine
            If ReadLine2 = "" Then ReadLine2 = FileStr.ReadLine
            Do While IsNumeric(ReadLine2.Substring(1, 1)) = False
                ReadLine2 = FileStr.ReadLine
                If FileStr.EndOfStream Then
                    MsgBox("*** Error 22  " & ErrorMessage & vbCrLf)
                    End
                End If
            Loop
        End If ' End If FileStr.EndOfStream
        ' Each body uses a 7-column group: degrees at its start, a 2-character sign code after
        ' that, then minutes. The Sun's group starts at column 10, the Moon's at 17, and so on up
        ' to Pluto's at 73.
        Node1 = Mid(ReadLine1, 12, 2)
        Node2 = Mid(ReadLine2, 12, 2)
        If Person = 1 Then
            ' Minutes become decimal degrees, because *10/6/100 is the same as /60. For example,
            ' 15 degrees and 30 minutes give 15 + 30*10/6/100 = 15.5. Int drops any fraction in
            ' each field before the sum.
            SUNDEG1 = Int(CDbl(Mid(ReadLine1, 10, 2))) + Int(CDbl(Mid(ReadLine1, 14, 2))) * 10 / 6 / 100 ' Degrees
            SUNDEG2 = Int(CDbl(Mid(ReadLine2, 10, 2))) + Int(CDbl(Mid(ReadLine2, 14, 2))) * 10 / 6 / 100
            ' GMTvar blends the first and second day's values using the first person's birth
            ' percent, and its result is compared with zero below.
            SUN = GMTvar(Node1, Node2, SUNDEG1, SUNDEG2, sngGMTBirthPercent)
        Else
            ' The other branch reads the two day values the same way. Only the blend function and
            ' the percent differ for the second person.
            SUNDEG1 = Int(CDbl(Mid(ReadLine1, 10, 2))) + Int(CDbl(Mid(ReadLine1, 14, 2))) * 10 / 6 / 100
            SUNDEG2 = Int(CDbl(Mid(ReadLine2, 10, 2))) + Int(CDbl(Mid(ReadLine2, 14, 2))) * 10 / 6 / 100
            SUN = GMTvar2(Node1, Node2, SUNDEG1, SUNDEG2, sngGMTBirthPercent2)
        End If

        ' A negative blended value lies in the sign before: 30 is added and the sign is ReduceSign
        ' of the next day's code, as for the other planets. Otherwise, when the two days differ,
        ' the Sun takes the next day's sign.
        If SUN < 0 Then
            SUN = 30 + SUN : degSUN = ReduceSign(Node2)
            SUNDEG = DegTot(degSUN) + SUN

        '  Degree Date / from Normal day of month anytime of day
        ElseIf Node1 = Node2 Then
            degSUN = Node1
            SUNDEG = DegTot(degSUN) + SUN
        Else
            degSUN = Node2
            SUNDEG = DegTot(degSUN) + SUN
        End If

        '############    MOON    Moon    moon    ###########
        Node1 = Mid(ReadLine1, 19, 2) ' Read the Nodal Setting for a Full Day
        Node2 = Mid(ReadLine2, 19, 2) ' Real data on Normal day of month anytime

        If Person = 1 Then
            MOODEG1 = Int(CDbl(Mid(ReadLine1, 17, 2))) + Int(CDbl(Mid(ReadLine1, 21, 2))) * 10 / 6 / 100
            MOODEG2 = Int(CDbl(Mid(ReadLine2, 17, 2))) + Int(CDbl(Mid(ReadLine2, 21, 2))) * 10 / 6 / 100
            MOO = GMTvar(Node1, Node2, MOODEG1, MOODEG2, sngGMTBirthPercent)
        Else
            MOODEG1 = Int(CDbl(Mid(ReadLine1, 17, 2))) + Int(CDbl(Mid(ReadLine1, 21, 2))) * 10 / 6 / 100
            MOODEG2 = Int(CDbl(Mid(ReadLine2, 17, 2))) + Int(CDbl(Mid(ReadLine2, 21, 2))) * 10 / 6 / 100
            MOO = GMTvar2(Node1, Node2, MOODEG1, MOODEG2, sngGMTBirthPercent2)
        End If

        ' The Moon and the later bodies keep the first day's sign code unless the blend is
        ' negative. A blend of -2.5 becomes 27.5, placed in the sign ReduceSign returns for the
        ' next day's code.
        If MOO < 0 Then
            MOO = 30 + MOO
            degMOO = ReduceSign(Node2)
        Else
            degMOO = Node1
        End If
        ' The total is DegTot of the chosen sign code plus the value inside the sign. Both the
        ' in-sign value and this total go into the output string.
        MOODEG = DegTot(degMOO) + MOO

        '############    MERCURY    Mercury    mercury    ###########
        Node1 = Mid(ReadLine1, 26, 2) ' Read the Nodal Setting for a Full Day
        Node2 = Mid(ReadLine2, 26, 2) ' Real data on Normal day of month anytime

        If Person = 1 Then
            MERDEG1 = Int(CDbl(Mid(ReadLine1, 24, 2))) + Int(CDbl(Mid(ReadLine1, 28, 2))) * 10 / 6 / 100
            MERDEG2 = Int(CDbl(Mid(ReadLine2, 24, 2))) + Int(CDbl(Mid(ReadLine2, 28, 2))) * 10 / 6 / 100
            MER = GMTvar(Node1, Node2, MERDEG1, MERDEG2, sngGMTBirthPercent)
        Else
            MERDEG1 = Int(CDbl(Mid(ReadLine1, 24, 2))) + Int(CDbl(Mid(ReadLine1, 28, 2))) * 10 / 6 / 100
            MERDEG2 = Int(CDbl(Mid(ReadLine2, 24, 2))) + Int(CDbl(Mid(ReadLine2, 28, 2))) * 10 / 6 / 100
            MER = GMTvar2(Node1, Node2, MERDEG1, MERDEG2, sngGMTBirthPercent2)
        End If

        If MER < 0 Then
            MER = 30 + MER
            degMER = ReduceSign(Node2)
        Else
            degMER = Node1
        End If
        MERDEG = DegTot(degMER) + MER

        '############    VENUS    Venus    venus    ###########
        Node1 = Mid(ReadLine1, 33, 2) ' Read the Nodal Setting for a Full Day
        Node2 = Mid(ReadLine2, 33, 2) ' Real data on Normal day of month anytime

        If Person = 1 Then
            VENDEG1 = Int(CDbl(Mid(ReadLine1, 31, 2))) + Int(CDbl(Mid(ReadLine1, 35, 2))) * 10 / 6 / 100
            VENDEG2 = Int(CDbl(Mid(ReadLine2, 31, 2))) + Int(CDbl(Mid(ReadLine2, 35, 2))) * 10 / 6 / 100
            VEN = GMTvar(Node1, Node2, VENDEG1, VENDEG2, sngGMTBirthPercent)
        Else
            VENDEG1 = Int(CDbl(Mid(ReadLine1, 31, 2))) + Int(CDbl(Mid(ReadLine1, 35, 2))) * 10 / 6 / 100
            VENDEG2 = Int(CDbl(Mid(ReadLine2, 31, 2))) + Int(CDbl(Mid(ReadLine2, 35, 2))) * 10 / 6 / 100
            VEN = GMTvar2(Node1, Node2, VENDEG1, VENDEG2, sngGMTBirthPercent2)
        End If

        If VEN < 0 Then
            VEN = 30 + VEN
            degVEN = ReduceSign(Node2)
        Else
            degVEN = Node1
        End If
        VENDEG = DegTot(degVEN) + VEN

        '############    MARS    Mars    mars    ###########
        Node1 = Mid(ReadLine1, 40, 2) ' Read the Nodal Setting for a Full Day
        Node2 = Mid(ReadLine2, 40, 2) ' Real data on Normal day of month anytime

        If Person = 1 Then
            MARDEG1 = Int(CDbl(Mid(ReadLine1, 38, 2))) + Int(CDbl(Mid(ReadLine1, 42, 2))) * 10 / 6 / 100
            MARDEG2 = Int(CDbl(Mid(ReadLine2, 38, 2))) + Int(CDbl(Mid(ReadLine2, 42, 2))) * 10 / 6 / 100
            MAR = GMTvar(Node1, Node2, MARDEG1, MARDEG2, sngGMTBirthPercent)
        Else
            MARDEG1 = Int(CDbl(Mid(ReadLine1, 38, 2))) + Int(CDbl(Mid(ReadLine1, 42, 2))) * 10 / 6 / 100
            MARDEG2 = Int(CDbl(Mid(ReadLine2, 38, 2))) + Int(CDbl(Mid(ReadLine2, 42, 2))) * 10 / 6 / 100
            MAR = GMTvar2(Node1, Node2, MARDEG1, MARDEG2, sngGMTBirthPercent2)
        End If

        If MAR < 0 Then
            MAR = 30 + MAR
            degMAR = ReduceSign(Node2)
        Else
            degMAR = Node1
        End If
        MARDEG = DegTot(degMAR) + MAR

        '############    JUPITER    Jupiter    jupiter    ###########
        Node1 = Mid(ReadLine1, 47, 2) ' Read the Nodal Setting for a Full Day
        Node2 = Mid(ReadLine2, 47, 2) ' Real data on Normal day of month anytime

        If Person = 1 Then
            JUPDEG1 = Int(CDbl(Mid(ReadLine1, 45, 2))) + Int(CDbl(Mid(ReadLine1, 49, 2))) * 10 / 6 / 100
            JUPDEG2 = Int(CDbl(Mid(ReadLine2, 45, 2))) + Int(CDbl(Mid(ReadLine2, 49, 2))) * 10 / 6 / 100
            JUP = GMTvar(Node1, Node2, JUPDEG1, JUPDEG2, sngGMTBirthPercent)
        Else
            JUPDEG1 = Int(CDbl(Mid(ReadLine1, 45, 2))) + Int(CDbl(Mid(ReadLine1, 49, 2))) * 10 / 6 / 100
            JUPDEG2 = Int(CDbl(Mid(ReadLine2, 45, 2))) + Int(CDbl(Mid(ReadLine2, 49, 2))) * 10 / 6 / 100
            JUP = GMTvar2(Node1, Node2, JUPDEG1, JUPDEG2, sngGMTBirthPercent2)
        End If

        If JUP < 0 Then
            JUP = 30 + JUP
            degJUP = ReduceSign(Node2)
        Else
            degJUP = Node1
        End If
        JUPDEG = DegTot(degJUP) + JUP

        '############    SATURN    Saturn    saturn    ###########
        Node1 = Mid(ReadLine1, 54, 2) ' Read the Nodal Setting for a Full Day
        Node2 = Mid(ReadLine2, 54, 2) ' Real data on Normal day of month anytime

        If Person = 1 Then
            SATDEG1 = Int(CDbl(Mid(ReadLine1, 52, 2))) + Int(CDbl(Mid(ReadLine1, 56, 2))) * 10 / 6 / 100
            SATDEG2 = Int(CDbl(Mid(ReadLine2, 52, 2))) + Int(CDbl(Mid(ReadLine2, 56, 2))) * 10 / 6 / 100
            SAT = GMTvar(Node1, Node2, SATDEG1, SATDEG2, sngGMTBirthPercent)
        Else
            SATDEG1 = Int(CDbl(Mid(ReadLine1, 52, 2))) + Int(CDbl(Mid(ReadLine1, 56, 2))) * 10 / 6 / 100
            SATDEG2 = Int(CDbl(Mid(ReadLine2, 52, 2))) + Int(CDbl(Mid(ReadLine2, 56, 2))) * 10 / 6 / 100
            SAT = GMTvar2(Node1, Node2, SATDEG1, SATDEG2, sngGMTBirthPercent2)
        End If

        If SAT < 0 Then
            SAT = 30 + SAT
            degSAT = ReduceSign(Node2)
        Else
            degSAT = Node1
        End If
        SATDEG = DegTot(degSAT) + SAT

        '############    URANUS    Uranus    uranus    ###########
        Node1 = Mid(ReadLine1, 61, 2) ' Read the Nodal Setting for a Full Day
        Node2 = Mid(ReadLine2, 61, 2) ' Real data on Normal day of month anytime

        If Person = 1 Then
            URADEG1 = Int(CDbl(Mid(ReadLine1, 59, 2))) + Int(CDbl(Mid(ReadLine1, 63, 2))) * 10 / 6 / 100
            URADEG2 = Int(CDbl(Mid(ReadLine2, 59, 2))) + Int(CDbl(Mid(ReadLine2, 63, 2))) * 10 / 6 / 100
            URA = GMTvar(Node1, Node2, URADEG1, URADEG2, sngGMTBirthPercent)
        Else
            URADEG1 = Int(CDbl(Mid(ReadLine1, 59, 2))) + Int(CDbl(Mid(ReadLine1, 63, 2))) * 10 / 6 / 100
            URADEG2 = Int(CDbl(Mid(ReadLine2, 59, 2))) + Int(CDbl(Mid(ReadLine2, 63, 2))) * 10 / 6 / 100
            URA = GMTvar2(Node1, Node2, URADEG1, URADEG2, sngGMTBirthPercent2)
        End If

        If URA < 0 Then
            URA = 30 + URA
            degURA = ReduceSign(Node2)
        Else
            degURA = Node1
        End If
        URADEG = DegTot(degURA) + URA

        '############    NEPTUNE    Neptune    neptune    ###########
        Node1 = Mid(ReadLine1, 68, 2) ' Read the Nodal Setting for a Full Day
        Node2 = Mid(ReadLine2, 68, 2) ' Real data on Normal day of month anytime

        If Person = 1 Then
            NEPDEG1 = Int(CDbl(Mid(ReadLine1, 66, 2))) + Int(CDbl(Mid(ReadLine1, 70, 2))) * 10 / 6 / 100
            NEPDEG2 = Int(CDbl(Mid(ReadLine2, 66, 2))) + Int(CDbl(Mid(ReadLine2, 70, 2))) * 10 / 6 / 100
            NEP = GMTvar(Node1, Node2, NEPDEG1, NEPDEG2, sngGMTBirthPercent)
        Else
            NEPDEG1 = Int(CDbl(Mid(ReadLine1, 66, 2))) + Int(CDbl(Mid(ReadLine1, 70, 2))) * 10 / 6 / 100
            NEPDEG2 = Int(CDbl(Mid(ReadLine2, 66, 2))) + Int(CDbl(Mid(ReadLine2, 70, 2))) * 10 / 6 / 100
            NEP = GMTvar2(Node1, Node2, NEPDEG1, NEPDEG2, sngGMTBirthPercent2)
        End If

        If NEP < 0 Then
            NEP = 30 + NEP
            degNEP = ReduceSign(Node2)
        Else
            degNEP = Node1
        End If
        NEPDEG = DegTot(degNEP) + NEP

        '############    PLUTO    Pluto    pluto    ###########
        Node1 = Mid(ReadLine1, 75, 2) ' Read the Nodal Setting for a Full Day
        Node2 = Mid(ReadLine2, 75, 2) ' Real data on Normal day of month anytime

        If Person = 1 Then
            PLUDEG1 = Int(CDbl(Mid(ReadLine1, 73, 2))) + Int(CDbl(Mid(ReadLine1, 77, 2))) * 10 / 6 / 100
            PLUDEG2 = Int(CDbl(Mid(ReadLine2, 73, 2))) + Int(CDbl(Mid(ReadLine2, 77, 2))) * 10 / 6 / 100
            PLU = GMTvar(Node1, Node2, PLUDEG1, PLUDEG2, sngGMTBirthPercent)
        Else
            PLUDEG1 = Int(CDbl(Mid(ReadLine1, 73, 2))) + Int(CDbl(Mid(ReadLine1, 77, 2))) * 10 / 6 / 100
            PLUDEG2 = Int(CDbl(Mid(ReadLine2, 73, 2))) + Int(CDbl(Mid(ReadLine2, 77, 2))) * 10 / 6 / 100
            PLU = GMTvar2(Node1, Node2, PLUDEG1, PLUDEG2, sngGMTBirthPercent2)
        End If

        If PLU < 0 Then
            PLU = 30 + PLU
            degPLU = ReduceSign(Node2)
        Else
            degPLU = Node1
        End If
        PLUDEG = DegTot(degPLU) + PLU

        '-------------------    Set Natal Planetary positions on the Star wheel   -----------------
        '  As a String of Planets

        Line = Microsoft.VisualBasic.Left(ReadLine1, 8)

        ' Each body adds 17 characters: a 3-letter tag, the in-sign value as "000.00", the
        ' 2-character sign code and the total as "000.00". For example, 15.5 is written "015.50".
        ' With ten bodies after the key, the string is 178 characters long when every number fits
        ' the format. The decimal separator follows the current culture.
        Line = Line & "SUN" & Convert.ToDouble(SUN).ToString("000.00") & degSUN & Convert.ToDouble(SUNDEG).ToString("000.00")
        Line = Line & "MOO" & Convert.ToDouble(MOO).ToString("000.00") & degMOO & Convert.ToDouble(MOODEG).ToString("000.00")
        Line = Line & "MER" & Convert.ToDouble(MER).ToString("000.00") & degMER & Convert.ToDouble(MERDEG).ToString("000.00")
        Line = Line & "VEN" & Convert.ToDouble(VEN).ToString("000.00") & degVEN & Convert.ToDouble(VENDEG).ToString("000.00")
        Line = Line & "MAR" & Convert.ToDouble(MAR).ToString("000.00") & degMAR & Convert.ToDouble(MARDEG).ToString("000.00")
        Line = Line & "JUP" & Convert.ToDouble(JUP).ToString("000.00") & degJUP & Convert.ToDouble(JUPDEG).ToString("000.00")
        Line = Line & "SAT" & Convert.ToDouble(SAT).ToString("000.00") & degSAT & Convert.ToDouble(SATDEG).ToString("000.00")
        Line = Line & "URA" & Convert.ToDouble(URA).ToString("000.00") & degURA & Convert.ToDouble(URADEG).ToString("000.00")
        Line = Line & "NEP" & Convert.ToDouble(NEP).ToString("000.00") & degNEP & Convert.ToDouble(NEPDEG).ToString("000.00")
        Line = Line & "PLU" & Convert.ToDouble(PLU).ToString("000.00") & degPLU & Convert.ToDouble(PLUDEG).ToString("000.00")
        '---------------------------------------------------------------------------------------------

        FileStr.Close()
        ' Person 1 fills NatalArr, and any other value fills NatalArr2, so later readers must use
        ' the field that matches the person.
        If Person = 1 Then NatalArr = Line Else NatalArr2 = Line
        Line = ""
        Exit Sub

Err_:
        ' Visual Basic error 76 means a path that does not exist, as when the ephemeris folder
        ' cannot be found, and it gets an installation message. End then stops the whole
        ' application, not just this method.
        If Err.Number = 76 Then
            MsgBox("** Error 23  Sorry, the TaldeRa software has not been installed correctly.  " & vbCrLf & vbCrLf & _
                    "To install the program, double-click on the 'TaldeRaSetup.exe' application.  " & vbCrLf & vbCrLf & _
                    "The program won't run if you just copy it to another computer, you must first run the TaldeRaSetup application.  ")
            End
        Else
            ' Every other error shows the shared ErrorMessage and also ends the application, so no
            ' partial result is stored in NatalArr or NatalArr2.
            MsgBox(ErrorMessage & vbCrLf)
            End
        End If

    End Sub

End Class
