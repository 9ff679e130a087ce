Imports WbMax.GlobalVariables
Imports Microsoft.VisualBasic.FileIO

Module Module1

    Sub Main()
        ' Arrays are sized from p rows and m components at entry and used from index 1; index 0
        ' stays unused.
        Dim b(p, m) As Double
        Dim Y(p) As Double
        Dim X(m) As Double
        Dim Xv(m) As Double
        Dim x0(m) As Double
        Dim Dropped(m, m) As Double
        Dim e(m) As Double
        Dim Px(p) As Double
        Dim Grad(m - 1) As Double
        Dim i As Integer
        Dim j As Integer
        Dim R_str As String
        Dim Ans As String
        Dim ColumnNames(m + 1) As String
        Dim bAsRead(p, m) As Double
        Dim CurrentField As String
        Dim FieldIndex As Integer
        Dim Count As Integer = 0
        Dim Reduce As Boolean

        'Process the Info
        Using MyReader As New FileIO.TextFieldParser(Form1.BDInput.Text)
            MyReader.TextFieldType = FieldType.Delimited

            MyReader.SetDelimiters(",")
            Dim currentRow As String()

            Count = 0
            ' Row 1 holds column names when Form1.CheckBox1 is ticked, then the start weights;
            ' each later row holds m component values, and its last field becomes Y.
            Dim RowNumber As Integer = 1
            ' Loop through all fields in the file.
            ' If any lines are corrupt, report an error and continue parsing.
            While Not MyReader.EndOfData
                Try
                    currentRow = MyReader.ReadFields()
                    FieldIndex = 0
                    For Each CurrentField In currentRow
                        If RowNumber = 1 Then

                            If Form1.CheckBox1.Checked = True Then
                                For i = 0 To m
                                    If FieldIndex = i Then
                                        ColumnNames(FieldIndex + 1) = CurrentField
                                    End If
                                Next
                            Else
                                For i = 0 To m - 1
                                    If FieldIndex = i Then
                                        X(FieldIndex + 1) = CurrentField
                                    End If
                                Next
                            End If

                        Else
                            If Form1.CheckBox1.Checked = True And RowNumber = 2 Then
                                For i = 0 To m - 1
                                    If FieldIndex = i Then
                                        X(FieldIndex + 1) = CurrentField
                                    End If
                                Next
                                ' Count = 1 shifts later rows up so the first data row still lands
                                ' at index 1.
                                Count = 1
                            Else
                                For i = 0 To m
                                    If i < m Then
                                        If FieldIndex = i Then
                                            bAsRead(RowNumber - 1 - Count, FieldIndex + 1) = CurrentField
                                        End If
                                    Else
                                        Y(RowNumber - 1 - Count) = CurrentField
                                    End If
                                Next
                            End If
                        End If

                        FieldIndex += 1
                    Next
                Catch ex As MalformedLineException
                    MsgBox("Line " & ex.Message & "is not valid and will be skipped.")
                End Try
                ' RowNumber advances even for a skipped line, so that row stays all zero in bAsRead
                ' and Y.
                RowNumber += 1
            End While

        End Using

        ' b is compacted when components are dropped, so bAsRead keeps the data as read for the
        ' output file.
        For i = 1 To p
            For j = 1 To m
                b(i, j) = bAsRead(i, j)
            Next j
        Next i

        h = Form1.TextBox1.Text
        n = 0
        ' n counts steps over all passes; nL numbers the pass and picks the Dropped column.
        nL = 1

        Do

            If n > 0 Then
                ' Later passes work only on the Mo components that survived.
                m = Mo
                nL += 1
                'One more variable must to be cancelled in each loop.
            End If

            Reduce = False
            Do
                n += 1
                ' The last weight is 1 minus the others, keeping the sum at 1: X1 = 0.2, X2 = 0.5
                ' gives X3 = 0.3.
                X(m) = 0
                For j = 1 To m - 1
                    X(m) += X(j)
                Next j
                X(m) = 1 - X(m)

                For i = 1 To p 'Solve the system AX
                    Px(i) = 0
                    For j = 1 To m
                        Px(i) += b(i, j) * X(j)
                    Next j
                Next i

                Wbo = 0
                'The Objetive Function
                For i = 1 To p
                    ' Rows with a non-positive mix are left out, since the logarithm is undefined
                    ' there.
                    If Px(i) > 0 Then
                        Wbo += Y(i) * Math.Log(Px(i))
                    End If
                Next i

                'Gradient vector estimated
                For j = 1 To m - 1
                    Grad(j) = 0
                    For i = 1 To p
                        ' Derivative of the objective with respect to X(j) once X(m) is tied to
                        ' the other weights; rows the objective leaves out are left out here too.
                        If Px(i) > 0 Then
                            Grad(j) += Y(i) * (b(i, j) - b(i, m)) / Px(i)
                        End If
                    Next i
                Next j
                'Magnitude 'r'
                r = 0
                For j = 1 To m - 1
                    r += Grad(j) ^ 2
                Next j
                r = r ^ 0.5

                For i = 1 To m - 1
                    ' The step has length h whatever the gradient size: Grad = (3, 4), r = 5,
                    ' h = 0.1 moves by (0.06, 0.08).
                    Xv(i) = X(i) + (h * Grad(i) / r)
                Next i
                'New value (iteration value)
                Xv(m) = 0
                For j = 1 To m - 1
                    Xv(m) += Xv(j)
                Next j
                Xv(m) = 1 - Xv(m)

                For i = 1 To p 'Solve the system AX
                    Px(i) = 0
                    For j = 1 To m
                        Px(i) += b(i, j) * Xv(j)
                    Next j
                Next i

                WbMax = 0
                'Find the best new value for the objetive function
                For i = 1 To p
                    If Px(i) > 0 Then
                        WbMax += Y(i) * Math.Log(Px(i))
                    End If
                Next i
                'Update X vector (change is necessary)
                For j = 1 To m
                    ' x0 keeps the point before the step for the final half step.
                    x0(j) = X(j)
                    X(j) = Xv(j)
                Next j

                'Calculate the radious
                r1 = 0
                For j = 1 To m
                    r1 += (Xv(j)) ^ 2
                Next j
                r1 = r1 ^ 0.5

                ' Leaving the radius Rad ends the pass; the check below drops a negative weight or
                ' ends the run.
                If r1 > Rad Then
                    Exit Do
                End If

            Loop While WbMax > Wbo

            If Not Reduce Then
                ' Any negative weight sends the run into another pass without that component.
                For i = 1 To Form1.TextBox3.Text
                    If Xv(i) < 0 Then
                        Reduce = True
                        Exit For
                    End If
                Next
            End If

            If Not Reduce Then
                Exit Do
            End If

            ' With VNeg = 1 negative weights are kept and the run stops.
            If VNeg = 1 Then
                Exit Do
            Else
                Mo = 0
                ' A column only moves left or stays, since Mo never exceeds i, so no unread column
                ' is overwritten. Dropped(i, nL) = 1 marks components this pass drops.
                For i = 1 To m 'Set the matrix 0
                    Dropped(i, nL) = 0
                    If Xv(i) > 0 Then 'The value is positive
                        Mo += 1 ' COunt the number of variables estimated 
                        For k = 1 To p
                            b(k, Mo) = b(k, i)
                        Next k
                    Else
                        Dropped(i, nL) = 1 'Set the value to negatives variables
                    End If
                Next i

                For i = 1 To m
                    X(i) = 0
                    Xv(i) = 0
                    If i <= Mo Then
                        ' Survivors restart evenly: Mo = 4 gives 0.25 each.
                        X(i) = 1 / Mo 'Set 1/Mo
                    End If
                Next
            End If
        Loop

        For j = 1 To m - 1
            ' The last step did not raise the objective, so a half step from the previous point is
            ' taken along the same direction.
            Xv(j) = x0(j) + (h / 2 * Grad(j) / r)
        Next j
        'New value (iteration value)
        Xv(m) = 0
        For j = 1 To m - 1
            Xv(m) += Xv(j)
        Next j
        Xv(m) = 1 - Xv(m)

        For i = 1 To p 'Solve the system AX
            Px(i) = 0
            For j = 1 To m
                Px(i) += b(i, j) * Xv(j)
            Next j
        Next i

        WbMax = 0
        'For all variables is necessary update the new Max value 
        For i = 1 To p
            If Px(i) > 0 Then
                WbMax += Y(i) * Math.Log(Px(i))
            End If
        Next i

        ' Replays the passes: Dropped column iL is indexed in that pass's compacted order, so
        ' SurvivorIndex tracks each survivor's position and e(j) ends positive only for components
        ' never dropped.
        For iL As Double = 1 To nL
            SurvivorIndex = 0
            For j = 1 To Form1.TextBox3.Text
                If iL = 1 Then
                    If Dropped(j, iL) = 0 Then 'From this variables will be created the Resultant Vector 
                        e(j) = j
                    End If
                Else
                    If e(j) > 0 Then
                        SurvivorIndex += 1
                        If Not Dropped(SurvivorIndex, iL) = 1 Then
                            'The variable is included normally 
                        Else
                            'The variable isn´t considered for the new resultant vector
                            e(j) = 0
                        End If
                    End If
                End If
            Next j
        Next iL

        SurvivorIndex = 1
        ' Survivors take their final weights in order; dropped components report 0.
        For i = 1 To Form1.TextBox3.Text
            If e(i) > 0 Then
                e(i) = Xv(SurvivorIndex)
                SurvivorIndex += 1
            Else
                e(i) = 0
            End If
        Next i

        ' FormatPercent scales by 100, so 0.5 shows as 50.0000%.
        Ans = "The Max Wb: " & FormatPercent(WbMax, 4) & vbLf
        Ans += "The Resultant Vector b*_i: "
        For iD As Double = 1 To Form1.TextBox3.Text
            ' The column name prefixes each weight only when the file had a header row.
            Ans = Ans + vbLf + IIf(Form1.CheckBox1.Checked, ColumnNames(iD) & ":", "") & FormatPercent(e(iD), 4)
        Next iD
        Ans += vbLf & "El Numero de iteraciones: " & n
        If Form1.CheckBox3.Checked Then
            R_str = ""
            ' Writes the report, then the data matrix as read, one row per line with a trailing
            ' comma.
            For i = 1 To Form1.TextBox2.Text
                For j = 1 To Form1.TextBox3.Text
                    R_str += bAsRead(i, j) & ","
                Next j
                R_str += vbLf
            Next i
            ' OpenMode.Output replaces any existing file.
            FileOpen(2, Form1.BDOutput.Text, OpenMode.Output)
            PrintLine(2, Ans + vbLf + R_str)
            FileClose(2)
        End If
        MsgBox("Hemos terminado. " & Ans)
    End Sub

End Module
