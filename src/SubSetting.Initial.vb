' Builds the runtime wiring of this settings form: combo boxes get their choice lists from
' resource strings, and the input-type combo gets one of two lists depending on demo mode and the
' selected channel. The settings combos and labels are then placed into two index-aligned lists,
' FIXcmbArr and FIXArr, where each index from 0 to 40 holds at most one control. Each placed
' control is tagged with its index and hooked to shared selection, key or click handlers. Four
' display buttons are paired by position with two image lists, one loaded from GIF files and one
' from PNG files, with the PNG set shown first. initial must run after the designer has created
' the controls, and once per form instance, since it appends to the lists and adds handlers.
Partial Public Class SubSetting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every combo is cleared before AddRange, so its item count and order come only from the
    ''' arrays below; a SelectedIndex of n always means the n-th resource listed here, and
    ''' reordering an array changes the meaning of every index.
    ''' </summary>
    Public Sub initial()
        '//コンボセットに項目を手動で登録
        With AT_cmbA1
            .Items.Clear()
            ' AT_cmbA1 and AT_cmbA2 share the same five entries; AT_cmbA3 and AT_cmbA4 take those
            ' five plus a sixth, so valid indexes are 0-4 for the first pair and 0-5 for the
            ' second.
            .Items.AddRange( _
                New Object() { _
                My.Resources.SubDisp_Set_New_000_AT_cmbA1_Items00, _
                My.Resources.SubDisp_Set_New_001_AT_cmbA1_Items01, _
                My.Resources.SubDisp_Set_New_002_AT_cmbA1_Items02, _
                My.Resources.SubDisp_Set_New_003_AT_cmbA1_Items03, _
                My.Resources.SubDisp_Set_New_004_AT_cmbA1_Items04})
        End With

        With AT_cmbA2
            .Items.Clear()
            .Items.AddRange(New Object() { _
                My.Resources.SubDisp_Set_New_000_AT_cmbA1_Items00, _
                My.Resources.SubDisp_Set_New_001_AT_cmbA1_Items01, _
                My.Resources.SubDisp_Set_New_002_AT_cmbA1_Items02, _
                My.Resources.SubDisp_Set_New_003_AT_cmbA1_Items03, _
                My.Resources.SubDisp_Set_New_004_AT_cmbA1_Items04})
        End With

        With AT_cmbA3
            .Items.Clear()
            .Items.AddRange(New Object() { _
                My.Resources.SubDisp_Set_New_000_AT_cmbA1_Items00, _
                My.Resources.SubDisp_Set_New_001_AT_cmbA1_Items01, _
                My.Resources.SubDisp_Set_New_002_AT_cmbA1_Items02, _
                My.Resources.SubDisp_Set_New_003_AT_cmbA1_Items03, _
                My.Resources.SubDisp_Set_New_004_AT_cmbA1_Items04, _
                My.Resources.SubDisp_Set_New_005_AT_cmbA1_Items05})
            ' With six items and a limit of five visible rows, the drop-down of AT_cmbA3 shows a
            ' scroll bar; AT_cmbA4 sets no limit here and keeps its designer value.
            .MaxDropDownItems = 5
        End With

        With AT_cmbA4
            .Items.Clear()
            .Items.AddRange(New Object() { _
                My.Resources.SubDisp_Set_New_000_AT_cmbA1_Items00, _
                My.Resources.SubDisp_Set_New_001_AT_cmbA1_Items01, _
                My.Resources.SubDisp_Set_New_002_AT_cmbA1_Items02, _
                My.Resources.SubDisp_Set_New_003_AT_cmbA1_Items03, _
                My.Resources.SubDisp_Set_New_004_AT_cmbA1_Items04, _
                My.Resources.SubDisp_Set_New_005_AT_cmbA1_Items05})
        End With

        With AT_cmbReiziA1
            .Items.Clear()
            ' All four AT_cmbReizi combos share one two-entry list, so their index is 0 or 1.
            .Items.AddRange(New Object() { _
                My.Resources.SubDisp_Set_New_005_AT_cmbReiziA1_Items00, _
                My.Resources.SubDisp_Set_New_006_AT_cmbReiziA1_Items01})
        End With

        With AT_cmbReiziA2
            .Items.Clear()
            .Items.AddRange(New Object() { _
                My.Resources.SubDisp_Set_New_005_AT_cmbReiziA1_Items00, _
                My.Resources.SubDisp_Set_New_006_AT_cmbReiziA1_Items01})
        End With

        With AT_cmbReiziA3
            .Items.Clear()
            .Items.AddRange(New Object() { _
                My.Resources.SubDisp_Set_New_005_AT_cmbReiziA1_Items00, _
                My.Resources.SubDisp_Set_New_006_AT_cmbReiziA1_Items01})
        End With

        With AT_cmbReiziA4
            .Items.Clear()
            .Items.AddRange(New Object() { _
                My.Resources.SubDisp_Set_New_005_AT_cmbReiziA1_Items00, _
                My.Resources.SubDisp_Set_New_006_AT_cmbReiziA1_Items01})
        End With


        With AT_cmbHoujiA1
            .Items.Clear()
            ' The four AT_cmbHouji combos likewise share one two-entry list.
            .Items.AddRange(New Object() { _
                My.Resources.SubDisp_Set_New_007_AT_cmbHoujiA1_Items00, _
                My.Resources.SubDisp_Set_New_008_AT_cmbHoujiA1_Items01})
        End With

        With AT_cmbHoujiA2
            .Items.Clear()
            .Items.AddRange(New Object() { _
                My.Resources.SubDisp_Set_New_007_AT_cmbHoujiA1_Items00, _
                My.Resources.SubDisp_Set_New_008_AT_cmbHoujiA1_Items01})
        End With

        With AT_cmbHoujiA3
            .Items.Clear()
            .Items.AddRange(New Object() { _
                My.Resources.SubDisp_Set_New_007_AT_cmbHoujiA1_Items00, _
                My.Resources.SubDisp_Set_New_008_AT_cmbHoujiA1_Items01})
        End With

        With AT_cmbHoujiA4
            .Items.Clear()
            .Items.AddRange(New Object() { _
                My.Resources.SubDisp_Set_New_007_AT_cmbHoujiA1_Items00, _
                My.Resources.SubDisp_Set_New_008_AT_cmbHoujiA1_Items01})
        End With

        With AT_cmbLOCK
            .Items.Clear()
            ' AT_cmbLOCK has four entries (indexes 0-3), while AT_cmbEnzan below has two.
            .Items.AddRange(New Object() { _
                My.Resources.SubDisp_Set_New_009_AT_cmbLOCK_Items00, _
                My.Resources.SubDisp_Set_New_010_AT_cmbLOCK_Items01, _
                My.Resources.SubDisp_Set_New_011_AT_cmbLOCK_Items02, _
                My.Resources.SubDisp_Set_New_012_AT_cmbLOCK_Items03})
        End With
        With AT_cmbEnzan
            .Items.Clear()
            .Items.AddRange(New Object() { _
                My.Resources.SubDisp_Set_New_013_AT_cmbEnzan_Items00, _
                My.Resources.SubDisp_Set_New_014_AT_cmbEnzan_Items01})
        End With
        '//309(0～19)時はフィルター標準選択を表示するが,それ以外はゲインを表示する為、項目数が前の状態から変わってしまう。
        '13xxx(1～56)、19xxx以外(1～56)
        '19xxx(1～60)
        'スタンダード『13009』『13010』
        With AT_cmbInput
            ' Demo mode takes priority over the channel test: when DemoFlg is True, the 36-entry
            ' list is used whatever channel is selected.
            If DemoFlg = True Then
                .Items.Clear()
                .Items.AddRange(New Object() { _
                    My.Resources.SubDisp_Set_New_020_AT_cmbInput_Items00, _
                    My.Resources.SubDisp_Set_New_021_AT_cmbInput_Items011, _
                    My.Resources.SubDisp_Set_New_022_AT_cmbInput_Items02, _
                    My.Resources.SubDisp_Set_New_023_AT_cmbInput_Items03, _
                    My.Resources.SubDisp_Set_New_024_AT_cmbInput_Items04, _
                    My.Resources.SubDisp_Set_New_025_AT_cmbInput_Items05, _
                    My.Resources.SubDisp_Set_New_026_AT_cmbInput_Items06, _
                    My.Resources.SubDisp_Set_New_027_AT_cmbInput_Items071, _
                    My.Resources.SubDisp_Set_New_028_AT_cmbInput_Items08, _
                    My.Resources.SubDisp_Set_New_029_AT_cmbInput_Items09, _
                    My.Resources.SubDisp_Set_New_030_AT_cmbInput_Items10, _
                    My.Resources.SubDisp_Set_New_031_AT_cmbInput_Items111, _
                    My.Resources.SubDisp_Set_New_032_AT_cmbInput_Items121, _
                    My.Resources.SubDisp_Set_New_033_AT_cmbInput_Items13, _
                    My.Resources.SubDisp_Set_New_034_AT_cmbInput_Items14, _
                    My.Resources.SubDisp_Set_New_035_AT_cmbInput_Items15, _
                    My.Resources.SubDisp_Set_New_036_AT_cmbInput_Items161, _
                    My.Resources.SubDisp_Set_New_037_AT_cmbInput_Items17, _
                    My.Resources.SubDisp_Set_New_038_AT_cmbInput_Items18, _
                    My.Resources.SubDisp_Set_New_039_AT_cmbInput_Items19, _
                    My.Resources.SubDisp_Set_New_040_AT_cmbInput_Items20, _
                    My.Resources.SubDisp_Set_New_041_AT_cmbInput_Items21, _
                    My.Resources.SubDisp_Set_New_042_AT_cmbInput_Items221, _
                    My.Resources.SubDisp_Set_New_043_AT_cmbInput_Items23, _
                    My.Resources.SubDisp_Set_New_044_AT_cmbInput_Items24, _
                    My.Resources.SubDisp_Set_New_045_AT_cmbInput_Items25, _
                    My.Resources.SubDisp_Set_New_046_AT_cmbInput_Items261, _
                    My.Resources.SubDisp_Set_New_047_AT_cmbInput_Items271, _
                    My.Resources.SubDisp_Set_New_048_AT_cmbInput_Items28, _
                    My.Resources.SubDisp_Set_New_049_AT_cmbInput_Items29, _
                    My.Resources.SubDisp_Set_New_050_AT_cmbInput_Items301, _
                    My.Resources.SubDisp_Set_New_051_AT_cmbInput_Items311, _
                    My.Resources.SubDisp_Set_New_052_AT_cmbInput_Items321, _
                    My.Resources.SubDisp_Set_New_053_AT_cmbInput_Items331, _
                    My.Resources.SubDisp_Set_New_054_AT_cmbInput_Items341, _
                    My.Resources.SubDisp_Set_New_055_AT_cmbInput_Items351})
            ElseIf NewOrOld(SettingChanNoSelect) = False AndAlso RD_PRS_number(SettingChanNoSelect) = PRS_numberOld Then
                ' Same 36-entry list as the demo branch, chosen when the selected channel's
                ' NewOrOld flag is False and its RD_PRS_number equals PRS_numberOld; both arrays
                ' are indexed by SettingChanNoSelect, which must be a valid index into them.
                .Items.Clear()
                .Items.AddRange(New Object() { _
                    My.Resources.SubDisp_Set_New_020_AT_cmbInput_Items00, _
                    My.Resources.SubDisp_Set_New_021_AT_cmbInput_Items011, _
                    My.Resources.SubDisp_Set_New_022_AT_cmbInput_Items02, _
                    My.Resources.SubDisp_Set_New_023_AT_cmbInput_Items03, _
                    My.Resources.SubDisp_Set_New_024_AT_cmbInput_Items04, _
                    My.Resources.SubDisp_Set_New_025_AT_cmbInput_Items05, _
                    My.Resources.SubDisp_Set_New_026_AT_cmbInput_Items06, _
                    My.Resources.SubDisp_Set_New_027_AT_cmbInput_Items071, _
                    My.Resources.SubDisp_Set_New_028_AT_cmbInput_Items08, _
                    My.Resources.SubDisp_Set_New_029_AT_cmbInput_Items09, _
                    My.Resources.SubDisp_Set_New_030_AT_cmbInput_Items10, _
                    My.Resources.SubDisp_Set_New_031_AT_cmbInput_Items111, _
                    My.Resources.SubDisp_Set_New_032_AT_cmbInput_Items121, _
                    My.Resources.SubDisp_Set_New_033_AT_cmbInput_Items13, _
                    My.Resources.SubDisp_Set_New_034_AT_cmbInput_Items14, _
                    My.Resources.SubDisp_Set_New_035_AT_cmbInput_Items15, _
                    My.Resources.SubDisp_Set_New_036_AT_cmbInput_Items161, _
                    My.Resources.SubDisp_Set_New_037_AT_cmbInput_Items17, _
                    My.Resources.SubDisp_Set_New_038_AT_cmbInput_Items18, _
                    My.Resources.SubDisp_Set_New_039_AT_cmbInput_Items19, _
                    My.Resources.SubDisp_Set_New_040_AT_cmbInput_Items20, _
                    My.Resources.SubDisp_Set_New_041_AT_cmbInput_Items21, _
                    My.Resources.SubDisp_Set_New_042_AT_cmbInput_Items221, _
                    My.Resources.SubDisp_Set_New_043_AT_cmbInput_Items23, _
                    My.Resources.SubDisp_Set_New_044_AT_cmbInput_Items24, _
                    My.Resources.SubDisp_Set_New_045_AT_cmbInput_Items25, _
                    My.Resources.SubDisp_Set_New_046_AT_cmbInput_Items261, _
                    My.Resources.SubDisp_Set_New_047_AT_cmbInput_Items271, _
                    My.Resources.SubDisp_Set_New_048_AT_cmbInput_Items28, _
                    My.Resources.SubDisp_Set_New_049_AT_cmbInput_Items29, _
                    My.Resources.SubDisp_Set_New_050_AT_cmbInput_Items301, _
                    My.Resources.SubDisp_Set_New_051_AT_cmbInput_Items311, _
                    My.Resources.SubDisp_Set_New_052_AT_cmbInput_Items321, _
                    My.Resources.SubDisp_Set_New_053_AT_cmbInput_Items331, _
                    My.Resources.SubDisp_Set_New_054_AT_cmbInput_Items341, _
                    My.Resources.SubDisp_Set_New_055_AT_cmbInput_Items351})
            Else
                ' Any other case gets 38 entries (indexes 0-37), two more than the other branches.
                ' Entries 01, 07, 11, 12, 16, 22, 26, 27 and 30-35 come from different resources
                ' than in the 36-entry list, so the same index can show different text depending
                ' on the branch.
                .Items.Clear()
                .Items.AddRange(New Object() { _
                    My.Resources.SubDisp_Set_New_020_AT_cmbInput_Items00, _
                    My.Resources.SubDisp_Set_New_021_AT_cmbInput_Items01, _
                    My.Resources.SubDisp_Set_New_022_AT_cmbInput_Items02, _
                    My.Resources.SubDisp_Set_New_023_AT_cmbInput_Items03, _
                    My.Resources.SubDisp_Set_New_024_AT_cmbInput_Items04, _
                    My.Resources.SubDisp_Set_New_025_AT_cmbInput_Items05, _
                    My.Resources.SubDisp_Set_New_026_AT_cmbInput_Items06, _
                    My.Resources.SubDisp_Set_New_027_AT_cmbInput_Items07, _
                    My.Resources.SubDisp_Set_New_028_AT_cmbInput_Items08, _
                    My.Resources.SubDisp_Set_New_029_AT_cmbInput_Items09, _
                    My.Resources.SubDisp_Set_New_030_AT_cmbInput_Items10, _
                    My.Resources.SubDisp_Set_New_031_AT_cmbInput_Items11, _
                    My.Resources.SubDisp_Set_New_032_AT_cmbInput_Items12, _
                    My.Resources.SubDisp_Set_New_033_AT_cmbInput_Items13, _
                    My.Resources.SubDisp_Set_New_034_AT_cmbInput_Items14, _
                    My.Resources.SubDisp_Set_New_035_AT_cmbInput_Items15, _
                    My.Resources.SubDisp_Set_New_036_AT_cmbInput_Items16, _
                    My.Resources.SubDisp_Set_New_037_AT_cmbInput_Items17, _
                    My.Resources.SubDisp_Set_New_038_AT_cmbInput_Items18, _
                    My.Resources.SubDisp_Set_New_039_AT_cmbInput_Items19, _
                    My.Resources.SubDisp_Set_New_040_AT_cmbInput_Items20, _
                    My.Resources.SubDisp_Set_New_041_AT_cmbInput_Items21, _
                    My.Resources.SubDisp_Set_New_042_AT_cmbInput_Items22, _
                    My.Resources.SubDisp_Set_New_043_AT_cmbInput_Items23, _
                    My.Resources.SubDisp_Set_New_044_AT_cmbInput_Items24, _
                    My.Resources.SubDisp_Set_New_045_AT_cmbInput_Items25, _
                    My.Resources.SubDisp_Set_New_046_AT_cmbInput_Items26, _
                    My.Resources.SubDisp_Set_New_047_AT_cmbInput_Items27, _
                    My.Resources.SubDisp_Set_New_048_AT_cmbInput_Items28, _
                    My.Resources.SubDisp_Set_New_049_AT_cmbInput_Items29, _
                    My.Resources.SubDisp_Set_New_050_AT_cmbInput_Items30, _
                    My.Resources.SubDisp_Set_New_051_AT_cmbInput_Items31, _
                    My.Resources.SubDisp_Set_New_052_AT_cmbInput_Items32, _
                    My.Resources.SubDisp_Set_New_053_AT_cmbInput_Items33, _
                    My.Resources.SubDisp_Set_New_054_AT_cmbInput_Items34, _
                    My.Resources.SubDisp_Set_New_055_AT_cmbInput_Items35, _
                    My.Resources.SubDisp_Set_New_056_AT_cmbInput_Items36, _
                    My.Resources.SubDisp_Set_New_057_AT_cmbInput_Items37})
            End If
        End With

        ' Pre-fills FIXcmbArr with AdrNo_all + 1 empty slots so each later Insert lands at its
        ' stated index; the inserts go in rising order, so an earlier insert never shifts a later
        ' one. Sixteen combos are inserted, making the count AdrNo_all + 17 before trimming.
        For I = 0 To AdrNo_all
            FIXcmbArr.Add(Nothing)
        Next
        ' FIXArr is filled only by Add, so an entry's index is its position in this sequence,
        ' assuming the list starts empty: slots 0 and 1 are empty, AT_SCLH lands at 2 and AT_SCLL
        ' at 3. Wherever FIXcmbArr receives a combo, FIXArr adds Nothing at the same index; for
        ' example, index 1 holds AT_cmbInput in one list and Nothing in the other.
        FIXArr.Add(Nothing)
        FIXArr.Add(Nothing)
        ' AT_cmbInput goes to index 1, the second of the two leading empty FIXArr slots.
        FIXcmbArr.Insert(1, AT_cmbInput)
        FIXArr.Add(AT_SCLH)
        FIXArr.Add(AT_SCLL)
        FIXArr.Add(Nothing)
        ' Indexes 4-8 hold AT_cmbDP and AT_cmbA1-AT_cmbA4, each matched by a Nothing added to
        ' FIXArr just before it.
        FIXcmbArr.Insert(4, AT_cmbDP)
        FIXArr.Add(Nothing)
        FIXcmbArr.Insert(5, AT_cmbA1)
        FIXArr.Add(Nothing)
        FIXcmbArr.Insert(6, AT_cmbA2)
        FIXArr.Add(Nothing)
        FIXcmbArr.Insert(7, AT_cmbA3)
        FIXArr.Add(Nothing)
        FIXcmbArr.Insert(8, AT_cmbA4)
        ' Labels fill indexes 9-17: AT_SETA1-AT_SETA4 at 9-12, AT_SETA4High at 13 and
        ' AT_HYSA1-AT_HYSA4 at 14-17, while FIXcmbArr keeps Nothing there.
        FIXArr.Add(AT_SETA1)
        FIXArr.Add(AT_SETA2)
        FIXArr.Add(AT_SETA3)
        FIXArr.Add(AT_SETA4)
        FIXArr.Add(AT_SETA4High)
        FIXArr.Add(AT_HYSA1)
        FIXArr.Add(AT_HYSA2)
        FIXArr.Add(AT_HYSA3)
        FIXArr.Add(AT_HYSA4)
        FIXArr.Add(Nothing)
        ' Indexes 18-21 hold the four AT_cmbReizi combos, with a matching Nothing added to FIXArr
        ' before each insert.
        FIXcmbArr.Insert(18, AT_cmbReiziA1)
        FIXArr.Add(Nothing)
        FIXcmbArr.Insert(19, AT_cmbReiziA2)
        FIXArr.Add(Nothing)
        FIXcmbArr.Insert(20, AT_cmbReiziA3)
        FIXArr.Add(Nothing)
        FIXcmbArr.Insert(21, AT_cmbReiziA4)
        ' AT_DelayA1-AT_DelayA4 take indexes 22-25.
        FIXArr.Add(AT_DelayA1)
        FIXArr.Add(AT_DelayA2)
        FIXArr.Add(AT_DelayA3)
        FIXArr.Add(AT_DelayA4)
        FIXArr.Add(Nothing)
        ' Indexes 26-29 are the AT_cmbHouji combos, and 30 is AT_cmbLOCK.
        FIXcmbArr.Insert(26, AT_cmbHoujiA1)
        FIXArr.Add(Nothing)
        FIXcmbArr.Insert(27, AT_cmbHoujiA2)
        FIXArr.Add(Nothing)
        FIXcmbArr.Insert(28, AT_cmbHoujiA3)
        FIXArr.Add(Nothing)
        FIXcmbArr.Insert(29, AT_cmbHoujiA4)
        FIXArr.Add(Nothing)
        FIXcmbArr.Insert(30, AT_cmbLOCK)
        ' AT_Sokeisu through AT_Trans2L fill indexes 31-37.
        FIXArr.Add(AT_Sokeisu)
        FIXArr.Add(AT_So)
        FIXArr.Add(AT_Filter)
        FIXArr.Add(AT_Trans1H)
        FIXArr.Add(AT_Trans1L)
        FIXArr.Add(AT_Trans2H)
        FIXArr.Add(AT_Trans2L)
        FIXArr.Add(Nothing)
        ' AT_cmbEnzan sits at index 38, AT_Cutoff at 39, and FIXArr ends with an empty slot at 40,
        ' giving it 41 entries.
        FIXcmbArr.Insert(38, AT_cmbEnzan)
        FIXArr.Add(AT_Cutoff)
        FIXArr.Add(Nothing)
        ' Removes Count - 42 entries starting at index 41, leaving 42 entries: 0-40 as built above
        ' plus the last pre-filled Nothing slot at 41. For example, with AdrNo_all = 30 the list
        ' has 47 entries, 5 are removed and 42 remain. If AdrNo_all is below 25, the count passed
        ' is negative and RemoveRange throws.
        FIXcmbArr.RemoveRange(41, FIXcmbArr.Count - 41 - 1)

        For I = 0 To FIXcmbArr.Count - 1
            If Not IsNothing(FIXcmbArr(I)) Then
                ' Tags each combo with its list index as a four-digit string; for example,
                ' AT_cmbA3 at index 7 gets "0007". All combos share the same handlers, so the Tag
                ' is the per-control value that tells them apart.
                FIXcmbArr(I).Tag = Format(I, "0000")
                ' DropDownList stops free text, so only a listed item can be chosen.
                FIXcmbArr(I).DropDownStyle = ComboBoxStyle.DropDownList
                ' AddHandler adds to rather than replaces existing handlers, so a second call of
                ' initial would make each of these events run its handler twice.
                AddHandler FIXcmbArr(I).SelectedIndexChanged, AddressOf cmbSets_SelectedIndexChanged
                AddHandler FIXcmbArr(I).KeyPress, AddressOf AT_cmbName_KeyPress
                AddHandler FIXcmbArr(I).KeyDown, AddressOf AT_cmbInput_KeyDown
                ' KeyUp is routed to the same handler as KeyDown, so that handler runs on both the
                ' press and the release of a key.
                AddHandler FIXcmbArr(I).KeyUp, AddressOf AT_cmbInput_KeyDown
            End If
        Next

        For I = 0 To FIXArr.Count - 1
            If Not IsNothing(FIXArr(I)) Then
                ' Labels get the same four-digit index tag (for example, AT_Cutoff gets "0039")
                ' and all share lblSets_Click.
                FIXArr(I).Tag = Format(I, "0000")
                AddHandler FIXArr(I).Click, AddressOf lblSets_Click
            End If
        Next


        For I = 0 To FIXArr.Count - 1
            If Not IsNothing(FIXArr(I)) Then
                ' Each label's text is set to its own tag, so until other code writes a value,
                ' AT_SETA1 shows "0009".
                FIXArr(I).Text = CStr(FIXArr(I).Tag)
            End If
        Next
        '20110901　追加
        lstDisplay1Buttons = New List(Of Button)
        lstDisplay1Buttons.Clear()
        ' Button order defines the index used by both image lists: 0 alarm, 1 input, 2
        ' transmission, 3 other.
        lstDisplay1Buttons.Add(btnAlarmDisplay)
        lstDisplay1Buttons.Add(btnInputDisplay)
        lstDisplay1Buttons.Add(btnTransDisplay)
        lstDisplay1Buttons.Add(btnOtherDisplay)

        Dim path As String = CType(VarDeclare.path.Clone(), String)
        Dim filePath As String

        ' Files are resolved under an Image folder beside the executable; the Bitmap constructor
        ' throws if a file is missing or unreadable, which stops initial before the buttons are
        ' wired.
        filePath = IO.Path.Combine(My.Application.Info.DirectoryPath, "Image", "AlarmGIF.gif")
        lstDisplay1MoveImage.Add(New System.Drawing.Bitmap(filePath))

        filePath = IO.Path.Combine(My.Application.Info.DirectoryPath, "Image", "InputGIF.gif")
        lstDisplay1MoveImage.Add(New System.Drawing.Bitmap(filePath))

        filePath = IO.Path.Combine(My.Application.Info.DirectoryPath, "Image", "transmissionGIF.gif")
        lstDisplay1MoveImage.Add(New System.Drawing.Bitmap(filePath))

        filePath = IO.Path.Combine(My.Application.Info.DirectoryPath, "Image", "OtherGIF.gif")
        lstDisplay1MoveImage.Add(New System.Drawing.Bitmap(filePath))

        ' The PNG set goes to lstDisplay1LeaveImage in the same order as the GIF set, so index k
        ' in either list belongs to button k.
        filePath = IO.Path.Combine(My.Application.Info.DirectoryPath, "Image", "AlarmPNG.png")
        lstDisplay1LeaveImage.Add(New System.Drawing.Bitmap(filePath))

        filePath = IO.Path.Combine(My.Application.Info.DirectoryPath, "Image", "InputPNG.png")
        lstDisplay1LeaveImage.Add(New System.Drawing.Bitmap(filePath))

        filePath = IO.Path.Combine(My.Application.Info.DirectoryPath, "Image", "transmissionPNG.png")
        lstDisplay1LeaveImage.Add(New System.Drawing.Bitmap(filePath))

        filePath = IO.Path.Combine(My.Application.Info.DirectoryPath, "Image", "OtherPNG.png")
        lstDisplay1LeaveImage.Add(New System.Drawing.Bitmap(filePath))

        For Each btns As Button In lstDisplay1Buttons
            ' All four buttons share one handler per event.
            AddHandler btns.Click, AddressOf DisplayButton_Click
            AddHandler btns.MouseMove, AddressOf DisplayButton_MouseMove
            AddHandler btns.MouseLeave, AddressOf DisplayButton_MouseLeave
            ' ImageBeforeText puts the icon to the left of the button text.
            btns.TextImageRelation = TextImageRelation.ImageBeforeText
        Next

        For index As Integer = 0 To lstDisplay1Buttons.Count - 1
            ' Every button starts with its PNG image; index k picks the k-th PNG only if
            ' lstDisplay1LeaveImage was empty before the four Adds above.
            lstDisplay1Buttons(index).Image = lstDisplay1LeaveImage(index)
        Next
        ' Only the first button, btnAlarmDisplay, gets this light green back color at start; the
        ' other three keep their designer color.
        lstDisplay1Buttons(0).BackColor = Color.FromArgb(186, 215, 166)
    End Sub


End Class
