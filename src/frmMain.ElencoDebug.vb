' Rebuilds the main form's debug grids for whichever view button is checked, taking labels from
' ResourcesLang and the slave count, slave type, protocol and Ser_Rem from My.Settings.
' AggiornaElencoDebug first fills dgvInputs with one row per slave when FlgMultidrop is set. It
' then picks FirstData_KER, FirstData_MOD and NumData for the checked view, sizes dgvSlave from
' them, and writes each row's name, unit and range text. It also blanks the shared ValueDATA
' buffer and every row's value cell, so the grid starts empty until values are written there.
' FlgOnLoad is held True for the length of the rebuild and cleared in Finally.
Partial Public Class frmMain

    ''' <summary>
    ''' Builds both grids from scratch on each call, so calling it again after a view change or a
    ''' settings change replaces every row and label shown before.
    ''' </summary>
    Public Sub AggiornaElencoDebug()
        Try

            ' Without the language table no label can be built, so the method leaves at once;
            ' because the Exit Sub sits inside the Try, the Finally block still runs and FlgOnLoad
            ' ends up False.
            If ResourcesLang Is Nothing Then Exit Sub

            ' Raised before any grid is touched and lowered only in Finally, so it stays True
            ' across every row add and cell write below, including when an exception is caught.
            FlgOnLoad = True

            ' The slave input grid is shown only in multidrop mode; when it is hidden its rows are
            ' still cleared, so no old slave rows survive a switch out of multidrop.
            dgvInputs.Visible = (FlgMultidrop)

            dgvInputs.Rows.Clear()


            'MULTIDROP
            If FlgMultidrop Then
                ' Num_Slave + 1 rows are added, so Num_Slave = 3 gives four rows labelled n^1 to
                ' n^4.
                dgvInputs.Rows.Add(My.Settings.Num_Slave + 1)

                For Each rownumrow As DataGridViewRow In dgvInputs.Rows
                    rownumrow.Height = 35

                    ' At 16 or more slaves every row shows the channel count for Num_Canali(0);
                    ' below that each row uses Num_Canali at its own row index, so Num_Canali must
                    ' hold at least Num_Slave + 1 items. The count is padded to two digits, so 8
                    ' becomes 08.
                    If My.Settings.Num_Slave >= 16 Then
                        dgvInputs(0, rownumrow.Index).Value = ResourcesLang(54) & " [" & ArrayNumChans(Num_Canali(0)).ToString.PadLeft(2, "0"c) & " CH] n^" & (rownumrow.Index + 1).ToString
                    Else
                        dgvInputs(0, rownumrow.Index).Value = ResourcesLang(54) & " [" & ArrayNumChans(Num_Canali(rownumrow.Index)).ToString.PadLeft(2, "0"c) & " CH] n^" & (rownumrow.Index + 1).ToString
                    End If

                    ' The second and third columns of each slave row start empty.
                    dgvInputs(1, rownumrow.Index).Value = String.Empty
                    dgvInputs(2, rownumrow.Index).Value = String.Empty

                Next
            End If

            ' Chooses the start values and the row count for the view named by CheckedButtonName;
            ' a name that matches no case leaves FirstData_KER, FirstData_MOD and NumData as the
            ' previous call set them.
            Select Case CheckedButtonName
                Case "CheckButtonInstCurr"
                    ' Each FirstData_KER value depends on whether the slave type is ST1, while
                    ' FirstData_MOD is the same for both types.
                    FirstData_KER = If((My.Settings.Type_Slave = TYPE.ST1), 160, 256)
                    FirstData_MOD = 30002
                    NumData = ArrayNumChans(RealNumChans)
                Case "CheckButtonParametri"
                    FirstData_KER = If((My.Settings.Type_Slave = TYPE.ST1), 240, 288)
                    FirstData_MOD = 30040
                    ' Parametri has 8 rows under IEC101 and 11 otherwise, so rows 8 to 10 in the
                    ' label loop below exist only outside IEC101.
                    NumData = If((My.Settings.Protocollo = PROT.IEC101), 8, 11)
                Case "CheckButtonRMSCurr"
                    FirstData_KER = If((My.Settings.Type_Slave = TYPE.ST1), 192, 320)
                    FirstData_MOD = 30052
                    NumData = ArrayNumChans(RealNumChans)
                Case "CheckButtonOffsetCurr"
                    FirstData_KER = If((My.Settings.Type_Slave = TYPE.ST1), 544, 880)
                    FirstData_MOD = 40002
                    ' Adds fixed rows after the per-channel ones: 8 for ST1, 7 otherwise. With 16
                    ' channels, ST1 gets 24 rows (indices 0 to 23) and other types get 23.
                    NumData = ArrayNumChans(RealNumChans) + If((My.Settings.Type_Slave = TYPE.ST1), 8, 7)
                Case "CheckButtonGuadagnoCurr"
                    FirstData_KER = If((My.Settings.Type_Slave = TYPE.ST1), 592, 928)
                    FirstData_MOD = 40052
                    ' Adds six fixed gain rows after the channel rows for ST1 and five for other
                    ' types.
                    NumData = ArrayNumChans(RealNumChans) + If((My.Settings.Type_Slave = TYPE.ST1), 6, 5)
                Case "CheckButtonStatoFusibili"
                    FirstData_KER = 6
                    FirstData_MOD = 30034
                    NumData = 2
                Case "CheckButtonUserMemory"
                    FirstData_KER = 976
                    FirstData_MOD = 40101
                    NumData = 8
                Case "CheckButtonInfoScheda"
                    FirstData_KER = 1014
                    FirstData_MOD = 30201
                    NumData = 11
            End Select

            ' Rows are rebuilt each call, so any value shown earlier is lost.
            dgvSlave.Rows.Clear()

            ' Fuse status is the only view whose row count does not follow NumData: it gets one
            ' row per channel, while NumData stays 2.
            If CheckedButtonName = "CheckButtonStatoFusibili" Then
                dgvSlave.Rows.Add(ArrayNumChans(RealNumChans))
            Else
                dgvSlave.Rows.Add(NumData)
            End If

            'ATTIVO SOGLIE CORRENTE E TENSIONE SOLO PER ST2V5HS_ METER
            If (My.Settings.Ser_Rem = False) OrElse (My.Settings.Protocollo = PROT.IEC101) Then
                tsmSogliaCorrente.Enabled = False
                tsmSogliaTensione.Enabled = False
            Else
                If CheckedButtonName = "CheckButtonParametri" Then
                    tsmSogliaCorrente.Enabled = True
                    tsmSogliaTensione.Enabled = True
                Else
                    tsmSogliaCorrente.Enabled = False
                    tsmSogliaTensione.Enabled = False
                End If
            End If


            ' ValueDATA is blanked entry by entry rather than replaced, so its length stays as it
            ' was.
            For j As Integer = 0 To ValueDATA.Count - 1
                ValueDATA(j) = String.Empty
            Next

            '###########################################################################

            For Each rownumrow As DataGridViewRow In dgvSlave.Rows

                ' Every row gets the same height and an empty yellow value cell before its
                ' view-specific labels are written.
                rownumrow.Height = 35

                dgvSlave(1, rownumrow.Index).Value = String.Empty
                dgvSlave(1, rownumrow.Index).Style.BackColor = Color.Yellow

                ' Labels are chosen by CheckSet.CheckedButton.Name, while the row count above came
                ' from CheckedButtonName, so both must name the same button for labels and row
                ' count to agree. Column 3 width and column 4 visibility are set again on every
                ' row with the same values; with zero rows they keep whatever the previous view
                ' set.
                Select Case CheckSet.CheckedButton.Name

                    Case "CheckButtonInstCurr"

                        ' Channel number is the row index plus one, padded to two digits, so index
                        ' 0 reads 01.
                        dgvSlave(0, rownumrow.Index).Value = ResourcesLang(84) & (rownumrow.Index + 1).ToString.PadLeft(2, "0"c)
                        dgvSlave(2, rownumrow.Index).Value = "mA"
                        dgvSlave(3, rownumrow.Index).Value = "[0 ... MAX mA]"
                        dgvSlave(4, rownumrow.Index).Value = ResourcesLang(85)
                        dgvSlave.Columns(3).Width = 200
                        dgvSlave.Columns(4).Visible = False

                    Case "CheckButtonRMSCurr"

                        dgvSlave(0, rownumrow.Index).Value = ResourcesLang(86) & (rownumrow.Index + 1).ToString.PadLeft(2, "0"c)
                        dgvSlave(2, rownumrow.Index).Value = "mA"
                        dgvSlave(3, rownumrow.Index).Value = ResourcesLang(88)
                        dgvSlave(4, rownumrow.Index).Value = ResourcesLang(85)
                        dgvSlave.Columns(3).Width = 250
                        dgvSlave.Columns(4).Visible = False

                    Case "CheckButtonOffsetCurr"

                        ' Rows below the channel count are per-channel offsets, and indices from
                        ' the channel count upward map to the fixed extra rows. With 16 channels
                        ' on ST1, indices 16 and 17 are the two sign rows and 18 to 23 are V_1 to
                        ' T_3. For other types NumData ends at channel count + 6, so the channel
                        ' count + 7 case gets no row.
                        Select Case rownumrow.Index

                            Case ArrayNumChans(RealNumChans)
                                dgvSlave(0, rownumrow.Index).Value = "ST0HS Currents Sign"
                                dgvSlave(2, rownumrow.Index).Value = ""
                                dgvSlave(3, rownumrow.Index).Value = "CH 01 ... CH 16"
                            Case ArrayNumChans(RealNumChans) + 1
                                dgvSlave(0, rownumrow.Index).Value = "ST0HS Currents Sign"
                                dgvSlave(2, rownumrow.Index).Value = ""
                                dgvSlave(3, rownumrow.Index).Value = "CH 17 ... CH 31"
                            Case ArrayNumChans(RealNumChans) + 2
                                dgvSlave(0, rownumrow.Index).Value = "Offset V_1"
                                dgvSlave(2, rownumrow.Index).Value = "V"
                                dgvSlave(3, rownumrow.Index).Value = "Offset"
                            Case ArrayNumChans(RealNumChans) + 3
                                dgvSlave(0, rownumrow.Index).Value = "Offset Aux_1"
                                dgvSlave(2, rownumrow.Index).Value = "V"
                                dgvSlave(3, rownumrow.Index).Value = "Offset"
                            Case ArrayNumChans(RealNumChans) + 4
                                dgvSlave(0, rownumrow.Index).Value = "Offset Aux_2"
                                dgvSlave(2, rownumrow.Index).Value = "mA"
                                dgvSlave(3, rownumrow.Index).Value = "Offset"
                            Case ArrayNumChans(RealNumChans) + 5
                                dgvSlave(0, rownumrow.Index).Value = "Offset T_1"
                                dgvSlave(2, rownumrow.Index).Value = "^C"
                                dgvSlave(3, rownumrow.Index).Value = "Offset"
                            Case ArrayNumChans(RealNumChans) + 6
                                dgvSlave(0, rownumrow.Index).Value = "Offset T_2"
                                dgvSlave(2, rownumrow.Index).Value = "^C"
                                dgvSlave(3, rownumrow.Index).Value = "Offset"
                            Case ArrayNumChans(RealNumChans) + 7
                                dgvSlave(0, rownumrow.Index).Value = "Offset T_3"
                                dgvSlave(2, rownumrow.Index).Value = "^C"
                                dgvSlave(3, rownumrow.Index).Value = "Offset"
                            Case Else
                                dgvSlave(0, rownumrow.Index).Value = ResourcesLang(87) & (rownumrow.Index + 1).ToString.PadLeft(2, "0"c)
                                dgvSlave(2, rownumrow.Index).Value = "mA"
                                dgvSlave(3, rownumrow.Index).Value = "Offset"
                        End Select

                        dgvSlave(4, rownumrow.Index).Value = ResourcesLang(85)
                        dgvSlave.Columns(3).Width = 100
                        ' Offset and gain are the views that show column 4; each of the other
                        ' views hides it.
                        dgvSlave.Columns(4).Visible = True

                    Case "CheckButtonGuadagnoCurr"

                        ' Same layout as the offset view, but the six fixed rows start right at
                        ' the channel count; for non-ST1 types the last row is channel count + 4,
                        ' so the T_3 case gets no row.
                        Select Case rownumrow.Index

                            Case ArrayNumChans(RealNumChans)
                                dgvSlave(0, rownumrow.Index).Value = ResourcesLang(78) & " V_1"
                                dgvSlave(2, rownumrow.Index).Value = "1000 = 100%"
                                dgvSlave(3, rownumrow.Index).Value = ResourcesLang(78)
                            Case ArrayNumChans(RealNumChans) + 1
                                dgvSlave(0, rownumrow.Index).Value = ResourcesLang(78) & " Aux_1"
                                dgvSlave(2, rownumrow.Index).Value = "1000 = 100%"
                                dgvSlave(3, rownumrow.Index).Value = ResourcesLang(78)
                            Case ArrayNumChans(RealNumChans) + 2
                                dgvSlave(0, rownumrow.Index).Value = ResourcesLang(78) & " Aux_2"
                                dgvSlave(2, rownumrow.Index).Value = "1000 = 100%"
                                dgvSlave(3, rownumrow.Index).Value = ResourcesLang(78)
                            Case ArrayNumChans(RealNumChans) + 3
                                dgvSlave(0, rownumrow.Index).Value = ResourcesLang(78) & " T_1"
                                dgvSlave(2, rownumrow.Index).Value = "1000 = 100%"
                                dgvSlave(3, rownumrow.Index).Value = ResourcesLang(78)
                            Case ArrayNumChans(RealNumChans) + 4
                                dgvSlave(0, rownumrow.Index).Value = ResourcesLang(78) & " T_2"
                                dgvSlave(2, rownumrow.Index).Value = "1000 = 100%"
                                dgvSlave(3, rownumrow.Index).Value = ResourcesLang(78)
                            Case ArrayNumChans(RealNumChans) + 5
                                dgvSlave(0, rownumrow.Index).Value = ResourcesLang(78) & " T_3"
                                dgvSlave(2, rownumrow.Index).Value = "1000 = 100%"
                                dgvSlave(3, rownumrow.Index).Value = ResourcesLang(78)

                            Case Else
                                dgvSlave(0, rownumrow.Index).Value = ResourcesLang(89) & (rownumrow.Index + 1).ToString.PadLeft(2, "0"c)
                                dgvSlave(2, rownumrow.Index).Value = "1000 = 100%"
                                dgvSlave(3, rownumrow.Index).Value = ResourcesLang(78)
                        End Select

                        dgvSlave(4, rownumrow.Index).Value = ResourcesLang(85)
                        dgvSlave.Columns(3).Width = 100
                        dgvSlave.Columns(4).Visible = True


                    Case "CheckButtonParametri"
                        ' Rows are fixed by position. For ST1, row 5 holds T_3 and the
                        ' ResourcesLang(91) row moves to 6; for other types that row sits at 5 and
                        ' row 6 shows KW. Rows 8 to 10 are reached only when NumData is 11.
                        Select Case rownumrow.Index
                            Case 0
                                dgvSlave(0, 0).Value = "V_1 " & ResourcesLang(90)
                                dgvSlave(2, 0).Value = "V"
                                dgvSlave(3, 0).Value = "[0...1500]"
                            Case 1
                                dgvSlave(0, 1).Value = "Aux 1"
                                dgvSlave(2, 1).Value = "0...10 V"
                                dgvSlave(3, 1).Value = "[0...1000]"
                            Case 2
                                dgvSlave(0, 2).Value = "Aux 2"
                                dgvSlave(2, 2).Value = "0...20 mA"
                                dgvSlave(3, 2).Value = "[0...1000]"
                            Case 3
                                dgvSlave(0, 3).Value = "T_1 " & ResourcesLang(90)
                                dgvSlave(2, 3).Value = "^C"
                                dgvSlave(3, 3).Value = "[-20...+120]"
                            Case 4
                                dgvSlave(0, 4).Value = "T_2 " & ResourcesLang(90)
                                dgvSlave(2, 4).Value = "^C"
                                dgvSlave(3, 4).Value = "[-22,0...+83,0]"
                            Case 5
                                If My.Settings.Type_Slave <> TYPE.ST1 Then
                                    dgvSlave(0, 5).Value = ResourcesLang(91)

                                    dgvSlave(2, 5).Value = "A / 10"
                                    dgvSlave(3, 5).Value = ""
                                Else
                                    dgvSlave(0, 5).Value = "T_3 " & ResourcesLang(90)
                                    dgvSlave(2, 5).Value = "^C"
                                    dgvSlave(3, 5).Value = "[-22,0...+83,0]"
                                End If
                            Case 6
                                If My.Settings.Type_Slave <> TYPE.ST1 Then
                                    dgvSlave(0, 6).Value = ResourcesLang(92) & " KW"
                                    dgvSlave(2, 6).Value = "KW"
                                    dgvSlave(3, 6).Value = ""
                                Else
                                    dgvSlave(0, 6).Value = ResourcesLang(91)
                                    dgvSlave(2, 6).Value = "A / 10"
                                    dgvSlave(3, 6).Value = ""
                                End If
                            Case 7
                                If My.Settings.Type_Slave <> TYPE.ST1 Then
                                    dgvSlave(0, 7).Value = ResourcesLang(92) & " W"
                                    dgvSlave(2, 7).Value = "W"
                                    dgvSlave(3, 7).Value = ""
                                Else
                                    dgvSlave(0, 7).Value = ResourcesLang(92)
                                    dgvSlave(2, 7).Value = "W"
                                    dgvSlave(3, 7).Value = ""
                                End If
                            Case 8
                                dgvSlave(0, 8).Value = ResourcesLang(104)
                                dgvSlave(2, 8).Value = ResourcesLang(104)
                                dgvSlave(3, 8).Value = "[1=None ; 2=Even ; 3=Odd]"
                            Case 9
                                dgvSlave(0, 9).Value = ResourcesLang(116)
                                dgvSlave(2, 9).Value = "mA"
                                dgvSlave(3, 9).Value = ""
                            Case 10
                                dgvSlave(0, 10).Value = ResourcesLang(118)
                                dgvSlave(2, 10).Value = "V"
                                dgvSlave(3, 10).Value = ""
                        End Select
                        ' Every Parametri row gets ResourcesLang(85) in column 4, although the
                        ' column is hidden for this view.
                        dgvSlave(4, rownumrow.Index).Value = ResourcesLang(85)
                        dgvSlave.Columns(3).Width = 200
                        dgvSlave.Columns(4).Visible = False

                    Case "CheckButtonStatoFusibili"
                        ' One label per channel row, numbered Str_01 upward; column 4 is set to
                        ' empty rather than to ResourcesLang(85).
                        dgvSlave(0, rownumrow.Index).Value = ResourcesLang(98) & " Str_" & (rownumrow.Index + 1).ToString.PadLeft(2, "0"c)
                        dgvSlave(2, rownumrow.Index).Value = "-"
                        dgvSlave(3, rownumrow.Index).Value = "On / Off"
                        dgvSlave(4, rownumrow.Index).Value = String.Empty
                        dgvSlave.Columns(3).Width = 200
                        dgvSlave.Columns(4).Visible = False


                    Case "CheckButtonUserMemory"
                        ' NumData is 8 for this view, so the labels run from User Memory n.01 to
                        ' n.08.
                        dgvSlave(0, rownumrow.Index).Value = "User Memory n." & (rownumrow.Index + 1).ToString.PadLeft(2, "0"c)
                        dgvSlave(2, rownumrow.Index).Value = "-"
                        dgvSlave(3, rownumrow.Index).Value = "-"
                        dgvSlave(4, rownumrow.Index).Value = ResourcesLang(85)
                        dgvSlave.Columns(3).Width = 200
                        dgvSlave.Columns(4).Visible = True

                    Case "CheckButtonInfoScheda"
                        ' Eleven fixed rows, matching NumData = 11 for this view; an index outside
                        ' 0 to 10 would keep an empty name cell.
                        Select Case rownumrow.Index
                            Case 0
                                dgvSlave(0, 0).Value = "Firmware Version"
                            Case 1
                                dgvSlave(0, 1).Value = "SMU Model : KS_"

                            Case 2
                                dgvSlave(0, 2).Value = "Channels Number"

                            Case 3
                                dgvSlave(0, 3).Value = "Shunt Type"

                            Case 4
                                dgvSlave(0, 4).Value = "End Scale"

                            Case 5
                                dgvSlave(0, 5).Value = "Unique ID code [0]"

                            Case 6
                                dgvSlave(0, 6).Value = "Unique ID code [1]"

                            Case 7
                                dgvSlave(0, 7).Value = "Unique ID code [2]"

                            Case 8
                                dgvSlave(0, 8).Value = "Unique ID code [3]"

                            Case 9
                                dgvSlave(0, 9).Value = "Unique ID code [4]"

                            Case 10
                                dgvSlave(0, 10).Value = "Unique ID code [5]"
                        End Select

                        ' Rows 1 to 4 are marked Dec, and rows 0 and 5 to 10 are marked Hex.
                        If rownumrow.Index = 1 OrElse rownumrow.Index = 2 OrElse rownumrow.Index = 3 OrElse rownumrow.Index = 4 Then
                            dgvSlave(2, rownumrow.Index).Value = "Dec"
                        Else
                            dgvSlave(2, rownumrow.Index).Value = "Hex"
                        End If

                        dgvSlave(3, rownumrow.Index).Value = "-"
                        dgvSlave(4, rownumrow.Index).Value = String.Empty
                        dgvSlave.Columns(3).Width = 200
                        dgvSlave.Columns(4).Visible = False

                End Select

            Next

        Catch ex As Exception

            ' Any exception from the rebuild, such as an index past the end of Num_Canali,
            ' ArrayNumChans or ResourcesLang, is shown to the user instead of propagating; rows
            ' added before the failure stay in the grid.
            MessageBox.Show(ex.Message, ResourcesLang(22), MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally
            ' Runs on every exit path, including the early Exit Sub and a caught exception, so
            ' FlgOnLoad is never left True by this method.
            FlgOnLoad = False
        End Try
    End Sub

End Class
