' Manages an airport list held as fixed-width text rows in ListBox1. Columns 1-4 carry the ICAO
' code, and a row with a blank code field continues the airport above it. IcaoListBox keeps a
' sorted list of live codes, ListBox2 holds rows taken out by deleting or editing, and ListBox3
' receives the block picked for editing. A removed row is overwritten with a placeholder that
' keeps its code and puts "????" in columns 7-10, so ListBox2_Click can put the saved row back and
' the file writer can skip it. The EditAirport flag, toggled by Button1_Click, makes a click on
' ListBox1 edit instead of delete, and Button2_Click writes the surviving rows to New_apts.txt.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Looks up the departure and arrival rows, cuts latitude and longitude from fixed columns of
    ''' each, and shows the distance in nautical miles and kilometres. Any row too short for a
    ''' coordinate field sets ErrSw, so no distance is computed and both boxes show "?".
    ''' </summary>
    Private Sub btnCalcDistance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalcDistance.Click
        Dim DepStr As String = ""
        Dim ArrStr As String = ""
        Dim icaoStr As String = ""
        Dim depIcao As String = ""
        Dim tData As String = ""
        Dim LatDep As Object
        Dim LonDep As Object
        Dim LatArr As Object
        Dim LonArr As Object
        Dim DistNm As Integer
        Dim DistKm As Integer
        Dim ErrSw As Integer = 0
        DistNm = 0
        DistKm = 0
        My.Computer.Audio.Play("switch_small.wav", AudioPlayMode.Background)

        LatDep = 0
        LatArr = 0
        LonDep = 0
        LonArr = 0

        depIcao = txtDepIcao.Text
        depIcao = Trim(depIcao)
        tData = txtArrIcao.Text
        tData = Trim(tData)
        ' The two codes are joined into one key, e.g. "EDDF" and "LOWW" give "EDDF_LOWW".
        ' getAirportStr gets this key plus "D" or "A", and a result of "error" stops the handler
        ' with a message naming the departure or arrival code.
        icaoStr = depIcao + "_" + tData

        If icaoStr > "" Then
            DepStr = getAirportStr(icaoStr, "D")
            If DepStr = "error" Then
                MsgBox("Icao: " & depIcao & " not Found, could be removed.")
                Exit Sub
            End If
            ArrStr = getAirportStr(icaoStr, "A")
            If ArrStr = "error" Then
                MsgBox("Icao: " & tData & " not Found, could be removed.")
                Exit Sub
            End If

            ' Substring is 0-based: latitude comes from the 16 characters starting at index 58,
            ' longitude from index 82 to the end of the row.
            If Len(DepStr) > 73 Then
                ' A length above 73 means at least 74 characters, just enough for the 16-character
                ' field at 58-73. Val reads the leading number of the trimmed text and gives 0
                ' when there is none, so a blank field yields 0 rather than an error.
                tData = DepStr.Substring(58, 16)
                tData = Trim(tData)
                LatDep = Val(tData)
            Else
                ErrSw = 1
            End If
            ' The longitude needs only one character past index 82, and everything from there to
            ' the end of the row is trimmed and read by Val.
            If Len(DepStr) > 82 Then
                tData = DepStr.Substring(82, Len(DepStr) - 82)
                tData = Trim(tData)
                LonDep = Val(tData)
            Else
                ErrSw = 1
            End If

            ' The arrival row is cut at the same columns, so both rows must share the fixed
            ' layout.
            If Len(ArrStr) > 73 Then
                tData = ArrStr.Substring(58, 16)
                tData = Trim(tData)
                LatArr = Val(tData)
            Else
                ErrSw = 1
            End If
            If Len(ArrStr) > 82 Then
                tData = ArrStr.Substring(82, Len(ArrStr) - 82)
                tData = Trim(tData)
                LonArr = Val(tData)
            Else
                ErrSw = 1
            End If

            ' ErrSw stays 0 only if all four fields were long enough, and a field that parsed to 0
            ' still passes. distance then gets the same four coordinates with "N" and then "K",
            ' and each result is kept in an Integer, so the boxes show whole numbers.
            If ErrSw = 0 Then
                ' -- Nautical Miles
                DistNm = distance(LatDep, LonDep, LatArr, LonArr, "N")
                txtDistance.Text = DistNm.ToString

                ' -- Kilometers --
                DistKm = distance(LatDep, LonDep, LatArr, LonArr, "K")
                txtDistanceKm.Text = DistKm.ToString
            Else
                txtDistance.Text = "?"
                txtDistanceKm.Text = "?"
                MsgBox("Latitude / Longitude not correct. Check Airport-Data. Could be removed.")
            End If

        Else
            txtDistance.Text = "?"
            txtDistanceKm.Text = "?"
            MsgBox("Latitude / Longitude not correct. Check Airport-Data. Could be removed.")
        End If
    End Sub


    ''' <summary>
    ''' Rebuilds or compacts IcaoListBox depending on type. With 0 it refills the list from
    ''' ListBox1, taking the code from columns 1-4 of each live row. With 1 it drops duplicate codes
    ''' from the current list and copies the result to ListBox3 as well. In both cases it reports
    ''' and stops when the code list ends up empty.
    ''' </summary>
    Private Sub SortIcaoList(ByVal [type] As Object)
        Dim CurlistItemcount As Integer
        Dim CurIcaoListcount As Integer
        Dim icaoField As String
        Dim tmpIcao As String
        Dim tmpListStr As String = ""

        tmpIcao = ""
        CurlistItemcount = ListBox1.Items.Count
        CurIcaoListcount = 0
        tmpListStr = ""
        Dim i As Integer
        icaoField = ""
        My.Computer.Audio.Play("switch_small.wav", AudioPlayMode.Background)
        ' Setting Sorted makes every Add insert in alphabetical order, which the duplicate pass
        ' under type 1 relies on.
        IcaoListBox.Sorted = True

        ' The bar's maximum is the row count of ListBox1, while its value counts only the rows
        ' added, so it stays within the maximum and may stop short of it.
        ProgressBar7.Maximum = CurlistItemcount
        ProgressBar7.Visible = True
        If CurlistItemcount > 0 And [type] = 0 Then
            IcaoListBox.Items.Clear()
            For i = 0 To CurlistItemcount - 1
                tmpListStr = ListBox1.Items(i)
                icaoField = Trim(Mid(tmpListStr, 1, 4))

                tmpIcao = Trim(Mid(tmpListStr, 7, 4))
                ' A row is taken when its code has at least three characters and it isn't a
                ' deletion placeholder, so continuation rows with a blank code field are skipped.
                ' The same code can be added more than once here.
                If Len(icaoField) > 2 And tmpIcao <> "????" Then
                    IcaoListBox.Items.Add(icaoField)
                    CurIcaoListcount = CurIcaoListcount + 1
                    ProgressBar7.Value = CurIcaoListcount
                End If
            Next
            TextBox1.Text = IcaoListBox.Items.Count.ToString
        ElseIf [type] = 0 Then
            ' With type 0 and an empty ListBox1 this message appears, and the empty-list check
            ' below then shows a second one.
            MsgBox("(1)First Load Airports - (2)click on [Load Apt's]")
        End If
        ProgressBar7.Visible = False

        CurIcaoListcount = IcaoListBox.Items.Count
        If CurIcaoListcount = 0 Then
            MsgBox("First Load Airports - click on [Load Apt's]")
            Exit Sub
        End If

        ' Because the list is sorted, equal codes sit next to each other, so comparing each code
        ' with the previous one is enough. For example, EDDF, EDDF, EDDM gives EDDF, EDDM in
        ' ListBox4, which serves only as scratch space before IcaoListBox and ListBox3 are
        ' refilled from it.
        If [type] = 1 Then
            ListBox4.Items.Clear()
            ListBox3.Items.Clear()
            If CurIcaoListcount > 0 Then
                tmpIcao = ""
                For i = 0 To IcaoListBox.Items.Count - 1

                    tmpListStr = IcaoListBox.Items(i)
                    icaoField = Trim(Mid(tmpListStr, 1, 4))
                    If icaoField <> tmpIcao Then
                        ListBox4.Items.Add(icaoField)
                        tmpIcao = icaoField
                    End If
                Next
                IcaoListBox.Items.Clear()
                ListBox3.Items.Clear()
                IcaoListBox.Sorted = True
                For i = 0 To ListBox4.Items.Count - 1
                    tmpListStr = ListBox4.Items(i)
                    IcaoListBox.Items.Add(tmpListStr)
                    ListBox3.Items.Add(tmpListStr)
                Next
                TextBox1.Text = IcaoListBox.Items.Count.ToString
            End If
        End If
    End Sub


    ''' <summary>
    ''' Writes New_apts.txt into the current directory after one or two confirmations. It first
    ''' compacts the code list with SortIcaoList(1), then, for each code in sorted order, copies the
    ''' matching live row of ListBox1 and the blank-code rows that follow it, so the file comes out
    ''' ordered by code rather than by list position.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim icaoDup As String = ""
        Dim tmpIcao As String = ""
        Dim curListBoxIcaocount As Integer
        Dim curListBoxcount As Integer
        Dim delListBoxIcaocount As Integer
        Dim recordcount As Integer
        Dim ListString As String
        Dim lastString As String
        Dim i As Integer
        Dim j As Integer
        Dim Found As Boolean
        Dim curPath As String
        Dim FileCreateName As String
        Dim Response As MsgBoxResult
        Dim Mess As String
        Dim Title As String
        Dim Style As Integer

        icaoDup = ""
        tmpIcao = ""
        curListBoxIcaocount = IcaoListBox.Items.Count
        curListBoxcount = ListBox1.Items.Count
        delListBoxIcaocount = ListBox2.Items.Count
        recordcount = 0
        ListString = ""
        i = 0
        j = 0
        Found = False
        curPath = CurDir()
        FileCreateName = ""
        My.Computer.Audio.Play("switch_small.wav", AudioPlayMode.Background)
        Mess = "NO = Exit [STOP proceeding]" & vbCrLf & vbCrLf & "Yes = Proceed (create 'New_apts.txt' file)"

        ' vbDefaultButton2 makes No the default answer, so pressing Enter alone doesn't start the
        ' write.
        Style = vbYesNo + vbCritical + vbQuestion + vbDefaultButton2   ' Define buttons.

        Title = "Create New_apts File (Orignal 'apts.txt' File is not changing!)" ' Define title. 
        Response = MsgBox(Mess, Style, Title)
        If delListBoxIcaocount > 0 And Response = vbYes Then
            Mess = "There are: " & delListBoxIcaocount.ToString & " Apt's marked as Deleted!" & vbCrLf & vbCrLf & " NO = Exit [STOP proceeding]" & vbCrLf & vbCrLf & "Yes = Proceed (Deleted Apt's will not be saved)"
            Style = vbYesNo + vbCritical + vbDefaultButton2 ' Define buttons.
            Title = "Check Deleted Apt's before proceeding!" ' Define title.
            ' When deleted airports exist, a first Yes is asked again, and this second answer then
            ' decides whether the file is written.
            Response = MsgBox(Mess, Style, Title)
        End If
        If Response = vbYes Then
            ListBox2.Visible = False
            TextBox1.Text = ""
            ' SortIcaoList(1) works on the code list as it stands and removes duplicate codes so
            ' each airport is written once; it doesn't reread ListBox1.
            SortIcaoList(1)
            ' An empty ICAO list, which SortIcaoList has reported, writes nothing.
            If My.Computer.FileSystem.DirectoryExists(curPath) And IcaoListBox.Items.Count > 0 Then
                curListBoxIcaocount = IcaoListBox.Items.Count
                ProgressBar7.Maximum = curListBoxIcaocount
                ProgressBar7.Visible = True
                If curListBoxcount > 0 Then
                    FileCreateName = curPath & "\New_apts.txt"
                    ' File number 1 stays in use for the whole write until FileClose below, so no
                    ' other code may hold it open meanwhile. OpenMode.Output creates the file or
                    ' empties an existing one.
                    FileOpen(1, FileCreateName, OpenMode.Output)
                    For i = 0 To curListBoxIcaocount - 1
                        Found = False
                        ListString = IcaoListBox.Items(i)
                        tmpIcao = Trim(Mid(ListString, 1, 4))
                        ' recordcount counts codes from IcaoListBox, not rows written, and becomes
                        ' the figure compared with txtList1Count below.
                        recordcount = recordcount + 1
                        ProgressBar7.Value = recordcount
                        If Len(tmpIcao) > 2 Then
                            ' Each code scans ListBox1 from its first row, so the work grows with
                            ' the number of codes times the number of rows.
                            For j = 0 To curListBoxcount - 1
                                ListString = ListBox1.Items(j)

                                ' A live row with the matching code is written and sets Found. A
                                ' placeholder with that code is skipped without setting Found, so
                                ' the blank-code rows under a deleted airport are not written.
                                icaoDup = Mid(ListString, 1, 4)
                                icaoDup = Trim(icaoDup)
                                ' --- Add Airports to Apt's File ---
                                If icaoDup = tmpIcao Then
                                    lastString = Trim(Mid(ListString, 7, 4))
                                    If lastString = "????" Then
                                        Continue For
                                    End If
                                    ' WriteLine writes the row as a quoted string followed by a
                                    ' line break.
                                    WriteLine(1, ListString)
                                    icaoDup = ""
                                    Found = True

                                    ' --- To avoid to add double Icao to Apt File
                                ElseIf icaoDup = "" And Found = True Then
                                    ' Once Found is set, blank-code rows are taken as belonging to
                                    ' the airport just written and are copied after it.
                                    WriteLine(1, ListString)

                                ElseIf Len(icaoDup) > 2 And Found = True Then
                                    j = curListBoxcount - 1 ' --- stop loop by pass
                                    Exit For
                                End If
                            Next
                        End If
                    Next
                    FileClose(1)
                    TextBox1.Text = recordcount.ToString
                    ProgressBar7.Visible = False

                    ' txtList1Count holds the live airport count, lowered by deletes and edits and
                    ' raised by re-inserts. When it is smaller than the number of codes processed,
                    ' warnings appear; otherwise Button9 is shown, and clicks on ListBox1,
                    ' ListBox2 or Button1 hide it again.
                    If CInt(txtList1Count.Text) < CInt(TextBox1.Text) Then
                        MsgBox("There are more Icao Rec than Loaded airports !?")
                        MsgBox("You removed Aiport Records without replacing them ?")
                        MsgBox("1) Pls.check    2) Create a New_apts.txt File.")
                        TextBox1.Text = IcaoListBox.Items.Count.ToString
                    Else
                        MsgBox("New File: New_apts.txt  created." & vbCrLf & vbCrLf & "For use File should be renamed into: apts.txt.")
                        TextBox1.Text = IcaoListBox.Items.Count.ToString
                        Button9.Visible = True
                    End If


                Else
                    MsgBox("First Load Airports!")
                End If

            End If
        End If
    End Sub


    ''' <summary>
    ''' A click on ListBox1 either hands over to EditAirports while edit mode is on, or offers to
    ''' delete the selected airport. Deleting moves the row to ListBox2, leaves a placeholder in its
    ''' place, lowers txtList1Count by one and removes one matching code from IcaoListBox.
    ''' </summary>
    Private Sub ListBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.Click
        Button9.Visible = False
        If ListBox2.Items.Count > 0 Then
            ListBox2.Visible = True
        End If
        If EditAirport = True Then
            EditAirports()
            Exit Sub
        End If

        Dim curListBoxcount As Integer = ListBox1.Items.Count
        Dim curListBoxIcaocount As Integer = IcaoListBox.Items.Count
        Dim listString As String = ""
        Dim j As Integer = 0
        Dim Mess As String
        Dim Title As String
        Dim Style As Integer
        Dim Response As MsgBoxResult
        Dim tmpString As String = ""
        Dim searchString As String = ""
        Dim laststring As String = ""
        Dim tmpIcao As String = ""

        Mess = "Delete List Item selected ?"
        Style = vbYesNo + vbQuestion + vbDefaultButton2
        Title = ""
        listString = ListBox1.SelectedItem
        tmpIcao = Mid(listString, 1, 4)
        tmpIcao = Trim(tmpIcao)
        laststring = Mid(listString, 7, 4)
        laststring = Trim(laststring)
        Title = listString

        ' Only a header row whose code has three or more characters and isn't already a
        ' placeholder can be deleted, so clicking a blank-code continuation row does nothing. The
        ' message below appears only when the code list is empty.
        If Len(tmpIcao) > 2 And laststring <> "????" And curListBoxIcaocount > 0 Then
            If curListBoxcount > 0 Then
                Response = MsgBox(Mess, Style, Title)
                If Response = vbYes AndAlso curListBoxcount > 0 Then
                    If Len(tmpIcao) > 2 And laststring <> "????" Then
                        ListBox2.Items.Add(listString)
                        ListBox2.Visible = True
                        Button9.Visible = False
                        ' -- Next Activities = Copy Deleted Icao from List1 to ListBox2 (to Save if changed idea ...)
                        searchString = Mid(listString, 1, 6)
                        ' The placeholder keeps the first six characters, e.g. a row starting
                        ' "EDDF  " becomes "EDDF  ????". Trim(Mid(row, 7, 4)) then reads "????",
                        ' and ListBox2_Click can find the slot by its code.
                        searchString = searchString & "????"
                        ListBox1.Items(ListBox1.SelectedIndex) = searchString
                        ' -- Update Counter ListBox1 ListItem Deleted and Copied into Listbox2
                        j = Val(txtList1Count.Text)
                        j = j - 1
                        txtList1Count.Text = j.ToString
                        ' -- UdpdateCount ListBox1
                        ' -- cancel  Icao from IcaoListBox
                        j = 0
                        ' The search runs from the end and removes only the first match, so one
                        ' entry goes per delete; after SortIcaoList(1) each code appears once.
                        j = IcaoListBox.Items.Count - 1
                        Do While j >= 0
                            tmpString = IcaoListBox.Items(j)
                            tmpString = Mid(tmpString, 1, 4)
                            tmpString = Trim(tmpString)
                            If tmpString = tmpIcao Then
                                IcaoListBox.Items.RemoveAt(j)
                                Exit Do
                            End If
                            j = j - 1
                        Loop
                    End If
                End If
            End If

        ElseIf curListBoxIcaocount <= 0 Then
            MsgBox("No Icao records found on Top.")
        End If
        curListBoxIcaocount = IcaoListBox.Items.Count
        TextBox1.Text = curListBoxIcaocount.ToString
    End Sub


    ''' <summary>
    ''' Restores a row from ListBox2. The first placeholder in ListBox1 with the same code is
    ''' overwritten, the code is added to IcaoListBox if missing, the item leaves ListBox2 and
    ''' txtList1Count rises by one. Without a matching placeholder nothing changes and the item
    ''' stays in ListBox2, and the handler is refused while edit mode is on.
    ''' </summary>
    Private Sub ListBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.Click
        If EditAirport = True Then
            MsgBox("Exit Edit Airport if you want Re-Insert this Airport.")
            Exit Sub
        End If

        Dim tmpIcao As String = ""
        Dim tmpString As String = ""
        Dim curIcaolistcount As Integer
        Dim curDelListCount As Integer
        Dim curListBoxcount As Integer
        Dim curListBox1Count As Integer
        Dim ListxLoop As Integer
        Dim ListLoop As Integer
        Dim Mess As String
        Dim Title As String
        Dim Style As Integer
        Dim Response As MsgBoxResult
        Dim delString As String = ""
        Dim newString As String = ""
        Dim newYItem As Integer
        Dim Found As Boolean = False

        tmpIcao = ""
        tmpString = ""
        curIcaolistcount = IcaoListBox.Items.Count
        curListBoxcount = ListBox1.Items.Count
        curDelListCount = ListBox2.Items.Count
        curListBox1Count = 0
        delString = ListBox2.SelectedItem

        tmpIcao = Mid(delString, 1, 4)
        tmpIcao = Trim(tmpIcao)
        ' newYItem is the position of the chosen item, removed from ListBox2 only after its row
        ' has been put back into ListBox1.
        newYItem = ListBox2.SelectedIndex
        Button9.Visible = False
        Mess = "Re-Insert this Airport " & tmpIcao & " ?"
        Style = vbYesNo + vbQuestion + vbDefaultButton2
        Title = "Re-Insert Airport: " & tmpIcao
        Response = MsgBox(Mess, Style, Title)
        If Response = vbYes And curDelListCount > 0 Then
            Found = False
            For ListLoop = 0 To curListBoxcount - 1
                newString = ListBox1.Items(ListLoop)
                tmpString = Trim(Mid(newString, 1, 4))
                If Len(tmpString) > 2 And tmpIcao = tmpString And Trim(Mid(newString, 7, 4)) = "????" Then
                    Found = True
                    ' The first placeholder with this ICAO is overwritten with the saved row. A
                    ' deleted row keeps its ICAO in columns 1-4 and "????" in columns 7-10; a live
                    ' row with the same ICAO is left as it is.
                    ListBox1.Items(ListLoop) = delString
                    Exit For
                End If
            Next
            If Found = True Then
                Found = False
                For ListxLoop = 0 To curIcaolistcount - 1
                    delString = IcaoListBox.Items(ListxLoop)
                    ' Here the whole trimmed item is compared, not just its first four characters,
                    ' which matches the bare codes SortIcaoList adds.
                    delString = Trim(delString)
                    If delString = tmpIcao Then
                        Found = True
                        Exit For
                    End If
                Next
                If Found = False Then
                    ' -- ReInsert Icao to Icao ListBox if Not Found !
                    IcaoListBox.Items.Add(tmpIcao)
                    ListxLoop = IcaoListBox.Items.Count
                    TextBox1.Text = ListxLoop.ToString
                End If
                ListBox2.Items.RemoveAt(newYItem)
                ' An empty ListBox2 is hidden, and ListBox1_Click and Button1_Click show it again
                ' only when it holds items.
                If ListBox2.Items.Count < 1 Then
                    ListBox2.Items.Clear()
                    ListBox2.Visible = False
                End If

                MsgBox("Airport " & tmpIcao & " Re-Inserted")
                TextBox1.Text = IcaoListBox.Items.Count.ToString

                curListBox1Count = Val(txtList1Count.Text)
                curListBox1Count = curListBox1Count + 1
                txtList1Count.Text = curListBox1Count.ToString
            End If

        End If
    End Sub

    ''' <summary>
    ''' Runs when a ListBox1 row is clicked in edit mode, and once when edit mode is switched on.
    ''' After confirmation it copies the selected airport row and the blank-code rows under it into
    ''' ListBox3. It then retires the row the same way a delete does: the original goes to ListBox2,
    ''' a placeholder takes its place, txtList1Count drops by one and its code leaves IcaoListBox.
    ''' </summary>
    Private Sub EditAirports()
        Dim curIcaolistcount As Integer
        Dim curListBoxcount As Integer = ListBox1.Items.Count
        curIcaolistcount = 0
        Dim listString As String = ""
        Dim j As Integer = 0
        Dim k As Integer = 0
        Dim Mess As String = ""
        Dim Title As String = ""
        Dim Style As Integer = 0
        Dim Response As MsgBoxResult
        Dim tmpIcao As String = ""
        Dim newString As String = ""
        Dim searchString As String = ""
        Dim searchIcao As String = ""
        Dim Found As Boolean = False

        tmpIcao = ""

        listString = ListBox1.SelectedItem
        tmpIcao = Mid(listString, 1, 4)
        tmpIcao = Trim(tmpIcao)

        k = ListBox1.SelectedIndex
        searchString = Mid(listString, 7, 4)
        searchString = Trim(searchString)

        Style = vbYesNo + vbQuestion + vbDefaultButton2

        ' The checks run in this order: a placeholder can't be edited until it is re-inserted, an
        ' empty selection is refused, and a row with a blank code field is ignored without a
        ' message.
        If searchString = "????" Then
            Style = vbYesNo + vbCritical + vbQuestion + vbDefaultButton2
            MsgBox("Airport: " & tmpIcao & " is deleted!" & vbCrLf & vbCrLf & "For editing you must Exit Edit and Re-Insert this Airport.")
            Exit Sub
        ElseIf listString = "" Then
            Style = vbYesNo + vbCritical + vbDefaultButton2
            MsgBox("Select 1 Airport / Icao.")
            Exit Sub
        ElseIf tmpIcao = "" Then
            Exit Sub
        End If
        Mess = "Edit AirPort ?"
        Title = "Airport: " & tmpIcao

        Response = MsgBox(Mess, Style, Title)

        If Response = vbYes And curListBoxcount > 0 And tmpIcao > "" Then
            ListBox3.Items.Clear()
            Found = False
            searchIcao = Mid(listString, 1, 4)
            searchIcao = Trim(searchIcao)
            If Len(searchIcao) > 2 Then
                ' The scan that follows starts at the row after the selection and stops at the
                ' first row with any non-blank code. A header with two rows below it therefore
                ' gives three items in ListBox3.
                ListBox3.Items.Add(listString)
                ' -- Next Activities = Copy related Icao from List1 to ListBox3 (to Edit Coordinate ...)
                For j = k + 1 To curListBoxcount - 1
                    listString = ListBox1.Items(j)
                    searchIcao = Mid(listString, 1, 4)
                    searchIcao = Trim(searchIcao)
                    If searchIcao = "" And Found = False Then
                        ListBox3.Items.Add(listString)
                    Else
                        Found = True
                        Exit For
                    End If

                Next
            End If
            ' -- Next Activities = Copy Icao from List1 to ListBox2 (to Save Record changed ...)
            listString = ListBox1.Items(k)
            ' listString was re-read from index k just above because the scan overwrote it.
            ' newString holds its trimmed code for the IcaoListBox search below.
            newString = Trim(Mid(listString, 1, 4))
            ListBox2.Items.Add(listString)

            ListBox2.Visible = True

            ' -- Update Counter ListBox1 ListItem Deleted and Copied into Listbox2
            searchString = Mid(listString, 1, 6)
            searchString = searchString & "????"
            ' The placeholder has the same format as one from a delete, so ListBox2_Click can
            ' later restore this row. The continuation rows stay in ListBox1 as they are.
            ListBox1.Items(k) = searchString
            j = Val(txtList1Count.Text)
            j = j - 1
            txtList1Count.Text = j.ToString
            ' -- UdpdateCount ListBox1
            ' -- cancel  Icao from IcaoListBox
            j = 0
            j = IcaoListBox.Items.Count - 1
            Do While j >= 0
                searchString = IcaoListBox.Items(j)
                searchString = Trim(Mid(searchString, 1, 4))
                If searchString = newString Then
                    IcaoListBox.Items.RemoveAt(j)
                    curIcaolistcount = IcaoListBox.Items.Count
                    TextBox1.Text = curIcaolistcount.ToString
                    Exit Do
                End If
                j = j - 1
            Loop

            txtInputIcao.Text = ""
            txtInputAptName.Text = ""
            txtInputElevation.Text = ""
            txtInputLatitude.Text = ""
            txtInputLongitude.Text = ""
            txtInputRwyId.Text = ""
            txtInputCourse.Text = ""
            txtInputFrequency.Text = ""
            txtrwylat.Text = ""
            txtrwylon.Text = ""

        ElseIf curListBoxcount <= 0 Then
            ' Reached when ListBox1 is empty, and edit mode is switched off again with Label4
            ' hidden.
            MsgBox("Load Apt's first!")
            EditAirport = False
            Label4.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Toggles edit mode, kept in EditAirport. Switching off clears the input boxes and ListBox3
    ''' and restores the button texts. Switching on asks first, clears the inputs, shows Label4,
    ''' Button5 and Button6, and calls EditAirports at once for the row currently selected in
    ''' ListBox1. Without loaded airports it only shows a message.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim curListBoxcount As Integer

        curListBoxcount = ListBox1.Items.Count
        My.Computer.Audio.Play("switch_small.wav", AudioPlayMode.Background)
        Button9.Visible = False
        If curListBoxcount > 0 Then
            Dim Mess As String = "Open Edit Airport procedure ? "
            Dim Title As String = "Edit and change Airport Records."
            Dim Style As Integer = vbYesNo + vbQuestion + vbDefaultButton2
            Dim Response As MsgBoxResult
            If EditAirport = True Then
                EditAirport = False
                Label4.Visible = False
                txtInputIcao.Text = ""
                txtInputAptName.Text = ""
                txtInputElevation.Text = ""
                txtInputLatitude.Text = ""
                txtInputLongitude.Text = ""
                txtInputRwyId.Text = ""
                txtInputCourse.Text = ""
                txtInputFrequency.Text = ""
                txtInputDistance.Text = ""
                txtInputDistanceKm.Text = ""
                txtrwylat.Text = ""
                txtrwylon.Text = ""
                Button1.Text = "Edit Airport"
                btnClearInput.Text = "Clear Rwy Data"
                Button5.Visible = False
                Button6.Visible = False
                ' ListBox2 is shown again only when it holds removed rows.
                If ListBox2.Items.Count > 0 Then
                    ListBox2.Visible = True
                End If
                ListBox3.Items.Clear()
            ElseIf EditAirport = False Then
                Response = MsgBox(Mess, Style, Title)
                If Response = vbYes Then
                    EditAirport = True
                    ListBox3.Items.Clear()
                    If ListBox2.Items.Count > 0 Then
                        ListBox2.Visible = True
                    End If
                    txtInputIcao.Text = ""
                    txtInputAptName.Text = ""
                    txtInputElevation.Text = ""
                    txtInputLatitude.Text = ""
                    txtInputLongitude.Text = ""
                    txtInputRwyId.Text = ""
                    txtInputCourse.Text = ""
                    txtInputFrequency.Text = ""
                    txtInputDistance.Text = ""
                    txtInputDistanceKm.Text = ""
                    txtrwylat.Text = ""
                    txtrwylon.Text = ""
                    Label4.Visible = True
                    Button1.Text = "Exit Edit Airport"
                    Button5.Visible = True
                    Button6.Visible = True
                    btnClearInput.Text = "Delete Rwy"
                    EditAirports()
                End If
            End If
        Else
            MsgBox("First load Airports.")
        End If
    End Sub

End Class
