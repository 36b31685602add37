''' <summary>
''' Converts lengths between three forms: a packed feet-inches-fraction digit string, decimal feet
''' (or decimal inches), and a display string such as 5'- 3 1/2". The module-wide inchOnlyFlag
''' switches fistd and dtofis into inches-only mode, in which no feet part is read or written;
''' modfistodf ignores the flag. fistd relies on padout to left-pad its input so it can slice fixed
''' positions from the right end, and AppDir reports the folder of the running assembly.
''' </summary>
Module Module1
    ''' <summary>
    ''' Shared mode switch read on every call to fistd and dtofis, so set it before converting.
    ''' </summary>
    Public inchOnlyFlag As Boolean = False

    ''' <summary>
    ''' The digits are split arithmetically: the last two are the fraction numerator over den, the
    ''' two before them are inches, and the rest are feet.
    ''' </summary>
    Public Function modfistodf(ByVal fis As String, ByVal den As Integer) As String
        Dim dec As Double = Val(fis)
        Dim ftt As Double = Fix(dec / 10000)
        Dim inc As Double = ((Fix(dec / 100) - (Fix(dec / 10000) * 100)) / 12)
        ' Example: "50308" with den 16 gives 5 + 3/12 + 8/192 = 5.2917 ft.
        Dim nume = (dec - (Fix(dec / 100) * 100)) / (12 * den)
        Return Trim(Str(ftt + inc + nume))
    End Function
    Public Function fistd(ByRef fis As String, ByVal den As Integer) As String
        Dim ftt As Double
        Dim inc As Double
        ' fis is ByRef, so the caller's string is changed in place: empty becomes "0", the first
        ' character is dropped when a minus is found, and the string is padded.
        If fis = "" Then fis = "0"

        Dim pos As Boolean
        If fis.IndexOf("-") > -1 Then
            fis = fis.Substring(1)
            pos = False
        Else
            pos = True
        End If

        fis = LTrim(fis)
        ' Padding to at least five characters keeps the Left and Mid lengths non-negative for
        ' short input, so "308" becomes "  308" and reads as 0 ft, 3 in, 8/den.
        fis = padout(fis, 4)
        If Not inchOnlyFlag Then
            ftt = Val(Left(fis, Len(fis) - 4))
            inc = Val(Mid(fis, Len(fis) - 3, 2)) / 12
        Else
            ftt = 0
            ' In inch-only mode everything left of the last two digits is inches, and the result
            ' is in inches.
            inc = Val(Left(fis, Len(fis) - 2))
        End If
        Dim nume As Double = Val(Mid(fis, Len(fis) - 1, 2))
        nume = nume / (12 * den)
        ' This scales the fraction back out of feet, so "1208" with den 16 gives 12 + 8/16 = 12.5.
        If inchOnlyFlag Then nume *= 12

        Dim dfs As Double
        dfs = ftt + inc + nume
        Dim str As String = dfs.ToString
        If Not pos Then
            str = "-" + str
        End If

        Return str
    End Function
    ''' <summary>
    ''' Turns decimal feet (or inches in inch-only mode) into a feet-inches string rounded to 32nds;
    ''' on any exception it shows the error in a message box and returns Nothing.
    ''' </summary>
    Function dtofis(ByRef dfs As String) As String
        Dim dfss As Single
        Dim feetstr, outstr, instr As String
        Dim ftt As Integer
        Dim inc, frac As Single
        Dim intinc As Integer
        Dim intfrac As Short
        Dim fracinc As Single
        Dim fractstr As String
        Dim marked As Boolean
        Try
            instr = ""
            dfss = Val(dfs)
            If dfss < 0 Then marked = True Else marked = False
            If dfss < -32767.0 Or dfss > 32767.0 Then marked = True
            dfss = Math.Abs(dfss)
            ftt = Fix(dfss)
            If Not inchOnlyFlag Then
                inc = 12 * (dfss - Fix(dfss))
            Else
                inc = dfss
                ftt = 0
            End If
            ' Rounds half up to the nearest 32nd: 5.2917 ft gives 3.5004 in and frac 16.01, which
            ' is truncated to 16 below and prints as " 5'- 3 1/2"" with Str's leading spaces.
            frac = 32 * (inc - Fix(inc))
            fracinc = frac - Fix(frac)
            If fracinc >= 0.5 Then
                frac = Int(frac) + 1
            End If
            ' Rounding can reach a whole inch, which is carried here, and twelve inches are then
            ' carried into feet.
            If frac >= 32 Then
                inc = Int(inc) + 1
                frac = frac - 32
            End If
            If Not inchOnlyFlag Then
                If inc >= 12 Then
                    ftt += 1
                    inc -= 12
                End If
            End If
            intinc = Fix(inc)
            intfrac = Fix(frac)
            ' Whole inches are left out only for a fraction under an inch with no feet, so 0.25 in
            ' prints as 1/4" while zero prints as 0".
            If (intinc > 0 Or ftt > 0 Or intfrac = 0) Then
                instr = Str(intinc)
            Else
                instr = ""
            End If
            If ftt > 0 Then feetstr = Str(ftt) : feetstr += "'-" Else feetstr = ""
            ' When intfrac is 0 no case matches and fractstr stays Nothing, which compares equal
            ' to "" below, so no fraction is printed.
            Select Case intfrac
                Case 1
                    fractstr = "1/32"
                Case 2
                    fractstr = "1/16"
                Case 3
                    fractstr = "3/32"
                Case 4
                    fractstr = "1/8"
                Case 5
                    fractstr = "5/32"
                Case 6
                    fractstr = "3/16"
                Case 7
                    fractstr = "7/32"
                Case 8
                    fractstr = "1/4"
                Case 9
                    fractstr = "9/32"
                Case 10
                    fractstr = "5/16"
                Case 11
                    fractstr = "11/32"
                Case 12
                    fractstr = "3/8"
                Case 13
                    fractstr = "13/32"
                Case 14
                    fractstr = "7/16"
                Case 15
                    fractstr = "15/32"
                Case 16
                    fractstr = "1/2"
                Case 17
                    fractstr = "17/32"
                Case 18
                    fractstr = "9/16"
                Case 19
                    fractstr = "19/32"
                Case 20
                    fractstr = "5/8"
                Case 21
                    fractstr = "21/32"
                Case 22
                    fractstr = "11/16"
                Case 23
                    fractstr = "23/32"
                Case 24
                    fractstr = "3/4"
                Case 25
                    fractstr = "25/32"
                Case 26
                    fractstr = "13/16"
                Case 27
                    fractstr = "27/32"
                Case 28
                    fractstr = "7/8"
                Case 29
                    fractstr = "29/32"
                Case 30
                    fractstr = "15/16"
                Case 31
                    fractstr = "31/32"
                Case 32
                    fractstr = "32/32"
            End Select
            If fractstr = "" Then
                outstr = feetstr + instr + Chr(34)
            Else
                outstr = feetstr + instr + " " + fractstr + Chr(34)
            End If

            If marked Then outstr = "- " + outstr
            dtofis = outstr
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Function
    ''' <summary>
    ''' Prepends spaces until the string is longer than n, giving at least n+1 characters; longer
    ''' strings come back unchanged.
    ''' </summary>
    Function padout(ByRef a As String, ByRef n As Integer)
        Dim temp As String
        temp = a

        While Len(temp) <= n
            temp = " " + temp
        End While
        padout = temp
    End Function
    Function AppDir()
        ' Takes the directory of the file behind the executing assembly's first module.
        Dim p As String = System.IO.Path.GetDirectoryName( _
                  System.Reflection.Assembly.GetExecutingAssembly().GetModules()(0).FullyQualifiedName)
        AppDir = p
    End Function
End Module
