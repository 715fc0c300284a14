' Turns a list of timed sync entries into SAMI, QuickTime text and RealText captions, and shows
' the matching lyric in a preview box while the media plays. Each list row holds a time in
' milliseconds, a character position in rtxLyrics and a type string. populateLvwCollection sorts
' the rows by time and copies them into lvwStorage. It then cuts the lyrics between consecutive
' positions and appends one block per entry to three StringBuilders, which end up in the rich text
' boxes and in temp files under AudioWASPtmp. syncText uses the same rules during playback. Both
' match types by their lowercased first four or five letters ("titl"/"title", "text", "slee"), and
' a type longer than six characters marks a persisted title or text with a title.
Option Strict On
Option Explicit On

Imports System.IO
Imports System.Text

Partial Public Class WASP
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Set by fnWriteTempSami to the full path of the SAMI temp file it last wrote, and Nothing
    ''' until the first write.
    ''' </summary>
    Private waspSamiTmpFile As String
    ''' <summary>
    ''' Set by fnWriteTempQuickTimeText to the path of the QuickTime text temp file, in the same
    ''' way.
    ''' </summary>
    Private waspQuickTimeTextTmpFile As String

    ''' <summary>
    ''' Walks backwards from the character after selectionPosition until it finds whitespace. It
    ''' then returns up to textAmount characters starting just after that break, so the excerpt
    ''' starts at a word. Line breaks become " LINE BREAK " and tabs become " TAB ". For example,
    ''' with text "ab cd" and selectionPosition 3, the character at 4 is "c" and the character at 3
    ''' is a space, so the result starts with "cd".
    ''' </summary>
    Private Function getFollowingTextForList(ByVal selectionPosition As Integer, ByVal textAmount As Integer) As String
        Dim curPos As Integer
        Dim tmpStr As String
        Dim moveback As Integer = 0
        Dim spaceFound As Boolean

        curPos = selectionPosition + 1

        Try
            ' curPos does not change inside the loop. It ends on a break, or when curPos +
            ' moveback drops below 1 and Mid throws for a start below 1. The empty Catch absorbs
            ' that, and the fallback below then takes text from the first character.
            Do While Not spaceFound And curPos >= 0
                If Mid(rtxLyrics.Text, curPos + moveback, 1) = " " Or _
                    Mid(rtxLyrics.Text, curPos + moveback, 1) = Microsoft.VisualBasic.vbCrLf Or _
                    Mid(rtxLyrics.Text, curPos + moveback, 1) = Microsoft.VisualBasic.vbCr Or _
                    Mid(rtxLyrics.Text, curPos + moveback, 1) = Microsoft.VisualBasic.vbLf Or _
                    Mid(rtxLyrics.Text, curPos + moveback, 1) = Microsoft.VisualBasic.vbFormFeed Or _
                    Mid(rtxLyrics.Text, curPos + moveback, 1) = Microsoft.VisualBasic.vbTab _
                    Or curPos < 1 Then
                    spaceFound = True
                    ' Mid is 1-based, so the excerpt starts one character past the break.
                    tmpStr = Microsoft.VisualBasic.Replace(Mid(rtxLyrics.Text, curPos + moveback + 1, textAmount), Microsoft.VisualBasic.vbCrLf, " LINE BREAK ")
                End If
                moveback -= 1
            Loop
        Catch ex As Exception
        End Try

        ' A String that was never assigned compares equal to "" in Visual Basic, so this catches
        ' the case where no break was reached before the start of the text.
        If tmpStr = "" Then
            tmpStr = Microsoft.VisualBasic.Replace(Mid(rtxLyrics.Text, 1, textAmount), Microsoft.VisualBasic.vbCrLf, " LINE BREAK ")
        End If
        ' CRLF pairs are replaced earlier, so each pair gives one marker. Only lone CR and LF
        ' characters are left for these two calls.
        tmpStr = Microsoft.VisualBasic.Replace(tmpStr, Microsoft.VisualBasic.vbCr, " LINE BREAK ")
        tmpStr = Microsoft.VisualBasic.Replace(tmpStr, Microsoft.VisualBasic.vbLf, " LINE BREAK ")
        tmpStr = Microsoft.VisualBasic.Replace(tmpStr, Microsoft.VisualBasic.vbTab, " TAB ")
        tmpStr = Microsoft.VisualBasic.Replace(tmpStr, Microsoft.VisualBasic.vbFormFeed, " LINE BREAK ")
        Return tmpStr
    End Function

    Private Sub btnListToggleDeSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListToggleDeSelectAll.Click
        Dim itemToDeselect As ListViewItem
        ' Only the selection changes; no items are removed.
        For Each itemToDeselect In lvwSyncView.Items
            If itemToDeselect.Selected Then
                itemToDeselect.Selected = False
            End If
        Next
    End Sub

    Private Sub btnListClearSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListClearSelected.Click
        'can't begin to imagine how to do this without a For Each loop
        Dim item As ListViewItem
        ' Enumerates a snapshot copy, because removing items from the collection being enumerated
        ' would throw InvalidOperationException.
        For Each item In New ArrayList(lvwSyncView.Items)
            If item.Selected Then
                lvwSyncView.Items.Remove(item)
            End If
        Next
    End Sub

    Private Sub btnListClearAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListClearAll.Click
        If MsgBox("Are you sure? This CANNOT be undone." & Microsoft.VisualBasic.vbCrLf & Microsoft.VisualBasic.vbCrLf & "YES: Nuke it! Kill it! Erase everything! Muahahaha~! " & Microsoft.VisualBasic.vbCrLf & "NO:  Don't erase anything", MsgBoxStyle.YesNo, "Erase entire list confirmation...") = MsgBoxResult.Yes Then
            ' The list is cleared only when the user answers Yes.
            lvwSyncView.Items.Clear()
        End If
    End Sub

    Private Sub lvwSyncView_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvwSyncView.ColumnClick
        ' Determine whether the column is the same as the last column clicked.
        If e.Column = lvwColumnSorter.SortColumn Then
            ' Reverse the current sort direction for this column.
            If lvwColumnSorter.Order = SortOrder.Ascending Then
                lvwColumnSorter.Order = SortOrder.Descending
            Else
                lvwColumnSorter.Order = SortOrder.Ascending
            End If
        Else
            ' Set the column number that is to be sorted; default to ascending.
            lvwColumnSorter.SortColumn = e.Column
            lvwColumnSorter.Order = SortOrder.Ascending
        End If

        ' Perform the sort with these new sort options.
        lvwSyncView.Sort()
    End Sub

    ''' <summary>
    ''' Column 1 holds the character position in the lyrics, so this orders entries by where their
    ''' text starts.
    ''' </summary>
    Private Sub sortByText()
        lvwColumnSorter.Order = SortOrder.Ascending
        lvwColumnSorter.SortColumn = 1
        lvwSyncView.Sort()
    End Sub

    ''' <summary>
    ''' Column 0 holds the time in milliseconds. populateLvwCollection calls this first so entries
    ''' are processed in playback order.
    ''' </summary>
    Private Sub sortByTime()
        lvwColumnSorter.Order = SortOrder.Ascending
        lvwColumnSorter.SortColumn = 0
        lvwSyncView.Sort()
    End Sub

    ''' <summary>
    ''' Finds the entry whose time window contains the player position and writes its label and
    ''' lyric slice into rtxSyncView. The first matching row wins, so the rows are expected in time
    ''' order. For example, with rows (1000 ms, position 1, text) and (3000 ms, position 20, text)
    ''' and the player at 1.5 s, the first row matches and characters 1 to 19 are shown.
    ''' </summary>
    Private Sub syncText()
        Dim lvwCount As Integer = lvwSyncView.Items.Count
        ' currentPosition is in seconds, and multiplying by 1000 gives milliseconds, the unit of
        ' the list's time column.
        Dim playerPos As Integer = CInt(wmpPlayer.Ctlcontrols.currentPosition * 1000)

        For itemId As Integer = 0 To lvwCount - 1
            ' CLng then CStr turns the cell into a plain integer string and throws if the cell is
            ' not numeric.
            Dim itemTime As String = CStr(CLng(lvwSyncView.Items(itemId).Text()))
            Dim textPosition As String = CStr(CLng(lvwSyncView.Items(itemId).SubItems(1).Text))
            Dim loadedText As String = lvwSyncView.Items(itemId).SubItems(3).Text
            Dim nextTime As String
            Dim nextPosition As String
            Dim skipValue As Integer

            ' The last row has no successor. Its next values are 0, so only the final-row branch
            ' further down can match it.
            If itemId < (lvwCount - 1) Then
                nextTime = CStr(CLng(lvwSyncView.Items((itemId + 1)).Text))
                nextPosition = CStr(CLng(lvwSyncView.Items((itemId + 1)).SubItems(1).Text))
                skipValue = 1
                ' Skips over sleep rows that follow, stopping at the last row. For rows text,
                ' sleep, sleep, text, skipValue ends at 3, so the shown text runs to the next
                ' non-sleep position. The time window still ends at the very next row.
                If itemId + skipValue < lvwCount - 1 Then
                    Do Until LCase(Mid(lvwSyncView.Items(itemId + skipValue).SubItems(3).Text, 1, 4)) <> "slee" Or itemId + skipValue >= lvwCount - 1
                        skipValue = skipValue + 1
                    Loop
                End If
            Else
                nextTime = CStr(0)
                nextPosition = CStr(0)
            End If
            ' Mid needs a start of at least 1, so a stored position of 0 is treated as the first
            ' character.
            If CInt(textPosition) = 0 Then
                textPosition = "1"
            End If

            If CInt(nextPosition) = 0 Then
                nextPosition = "1"
            End If

            Dim preceededText As String
            ' Only the first four letters choose the label. A type longer than six characters
            ' switches title and text to their persisted or with-title wording.
            Dim loadedType As String = LCase(Mid(loadedText, 1, 4))
            If loadedType = "titl" Then
                If loadedText.Length > 6 Then
                    preceededText = "Title (persisted): "
                Else
                    preceededText = "Title: "
                End If
            ElseIf loadedType = "text" Then
                If loadedText.Length > 6 Then
                    preceededText = "Text (with title):  "
                Else
                    preceededText = "Text (without title):  "
                End If
            ElseIf loadedType = "slee" Then
                preceededText = "Sleeping..."
            Else
                preceededText = "Unknown..."
            End If

            ' When sleeps were skipped, the end of the slice moves to the position of the first
            ' non-sleep row after them.
            If skipValue > 1 Then nextPosition = CStr(CLng(lvwSyncView.Items((itemId + skipValue)).SubItems(1).Text))
            ' Both comparisons are strict, so a player position exactly equal to an entry's time
            ' matches neither neighbouring window.
            If playerPos > CInt(itemTime) And playerPos < CInt(nextTime) And CInt(nextPosition) <> 0 Then
                ' The empty branch leaves the box untouched when it already equals the trimmed
                ' slice. Sleep entries show only their label.
                If rtxSyncView.Text = Trim(Mid(rtxLyrics.Text, CInt(textPosition), CInt(nextPosition) - CInt(textPosition))) Then
                ElseIf LCase(Mid(loadedText, 1, 4)) = "slee" Then
                    rtxSyncView.Text = preceededText
                Else
                    rtxSyncView.Text = preceededText & Microsoft.VisualBasic.vbCrLf & fnRemoveWhiteSpace(Trim(Mid(rtxLyrics.Text, CInt(textPosition), CInt(nextPosition) - CInt(textPosition))))
                End If
                Exit For
            ElseIf playerPos > CInt(itemTime) And itemId >= (lvwCount - 1) Then
                If rtxSyncView.Text = Trim(Mid(rtxLyrics.Text, CInt(textPosition), rtxSyncView.MaxLength - CInt(textPosition))) Then
                ElseIf LCase(Mid(loadedText, 1, 4)) = "slee" Then
                    rtxSyncView.Text = preceededText
                Else
                    rtxSyncView.Text = preceededText & Microsoft.VisualBasic.vbCrLf & fnRemoveWhiteSpace(Trim(Mid(rtxLyrics.Text, CInt(textPosition), rtxSyncView.MaxLength - CInt(textPosition))))
                End If
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Shows a wait message, rebuilds every caption output through populateLvwCollection, then
    ''' works out the target file names. Each name comes from its text box when the matching
    ''' checkbox is ticked, and otherwise from the source file's name.
    ''' </summary>
    Private Function createSync() As String

        rtxSyncView.Text = Microsoft.VisualBasic.vbCrLf & Microsoft.VisualBasic.vbCrLf & Microsoft.VisualBasic.vbTab & Microsoft.VisualBasic.vbTab & "Creating sync files now... Please wait..."

        populateLvwCollection()
        Dim strMessage As String


        Dim strSmilTargetFilename As String
        Dim strRealTextTargetFilename As String

        If chkRealSmilTarget.Checked Then strSmilTargetFilename = txtRealSmilTarget.Text Else strSmilTargetFilename = Path.GetFileName(txtRealSrc.Text)

        If chkRealTextTarget.Checked Then strRealTextTargetFilename = txtRealTextTarget.Text Else strRealTextTargetFilename = Path.GetFileName(txtRealRealTextSrc.Text)


        If chkRealRealTextSrc.Checked Then
            ' Copies the RealText source into AudioWASPHtml\HtmlPreview under the chosen name,
            ' overwriting any existing file. File.Copy throws if the source is missing, and
            ' nothing here catches it.
            File.Copy(txtRealRealTextSrc.Text, Application.StartupPath & "\AudioWASPHtml\HtmlPreview\" & strRealTextTargetFilename, True)

            If chkRealSmilTarget.Checked And txtRealSmilTarget.Text.Length >= 6 Then
                File.Copy(txtRealRealTextSrc.Text, Application.StartupPath & "\AudioWASPHtml\HtmlPreview\" & strRealTextTargetFilename, True)
            End If
        End If

        Return strMessage
    End Function

    Private Sub btnCreateSync_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateSync.Click
        ' Both create buttons run the same generation.
        createSync()
    End Sub

    Private Sub btnCreateSync2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateSync2.Click
        createSync()
    End Sub

    ''' <summary>
    ''' Builds all three caption bodies. Each entry's text is the lyric slice from its position up
    ''' to the next non-sleep entry's position, or to the end of the lyrics for the last entry.
    ''' Title entries only record a title for later entries. Every other entry emits one block per
    ''' format with a header paragraph (title or blank) and a centered body paragraph (lyric text,
    ''' or blank for a sleep).
    ''' </summary>
    Private Sub populateLvwCollection()

        Dim i As Integer
        Dim j As Integer
        Dim curItem As lvwItemTmp
        Dim strAfterText As String
        Dim itemType As String

        Dim partOfTitle As Boolean

        Dim strPreviousType As String


        ' Used only as the value that partOfTitle is compared against.
        Dim TEXT_TITLE As Boolean = True


        ' The slicing below assumes entries in ascending time order, and the copy into storage
        ' follows the on-screen order, so the list must be sorted first.
        sortByTime()

        ' Clears the storage so that entries from a previous run are not repeated.
        lvwStorage.Clear()

        Dim lvwCount As Integer = lvwSyncView.Items.Count

        For i = 0 To lvwCount - 1
            ' CInt throws on a non-numeric time or position cell, and nothing in this method
            ' catches that.
            curItem = New lvwItemTmp(CInt(lvwSyncView.Items(i).Text), CInt(lvwSyncView.Items(i).SubItems(1).Text), lvwSyncView.Items(i).SubItems(2).Text, lvwSyncView.Items(i).SubItems(3).Text)
            lvwStorage.add(curItem)
        Next

        Dim strTitleText As String
        Dim cnt As Integer = lvwStorage.count
        Dim realBody As New StringBuilder
        Dim qtBody As New StringBuilder
        Dim samiBody As New StringBuilder

        For i = 0 To cnt - 1
            Try
                ' itemType is declared outside the loop, so if this read fails it keeps the
                ' previous entry's type after the error box.
                itemType = lvwStorage(i).lvwType
            Catch exc As Exception
                MsgBox("error: " & exc.ToString)
            End Try

            strAfterText = ""

            If i < cnt - 1 Then

                ' Finds the first following entry that is not a sleep. If all remaining entries
                ' are sleeps, the loop ends with j equal to cnt minus i. The index i + j is then
                ' cnt, one past the last entry, which the handler below treats as the
                ' trailing-sleeps case.
                For j = 1 To cnt - 1 - i

                    If LCase(Mid(lvwStorage(i + j).lvwType, 1, 4)) <> "slee" Then
                        Exit For
                    End If
                Next

                Try
                    ' The length is the next position minus this one. Positions 10 and 25 give 15
                    ' characters starting at character 10. A next position below this one gives a
                    ' negative length, and Mid then throws.
                    strAfterText = Mid(rtxLyrics.Text, lvwStorage(i).lvwPosition, lvwStorage(i + j).lvwPosition - lvwStorage(i).lvwPosition)

                Catch exc As Exception
                    Try
                        ' A text entry followed by nothing but sleeps takes the rest of the lyrics.
                        ' Any other failure of a text or title span shows the error box and leaves
                        ' strAfterText empty for this entry.
                        If i + j = cnt And LCase(Mid(lvwStorage(i).lvwType, 1, 4)) = "text" Then
                            ' The plus one keeps the final character: position 1 in a 50-character
                            ' text gives all 50 characters.
                            strAfterText = Mid(rtxLyrics.Text, lvwStorage(i).lvwPosition, rtxLyrics.TextLength - lvwStorage(i).lvwPosition + 1)
                        ElseIf i + j < cnt And LCase(Mid(lvwStorage(i).lvwType, 1, 4)) <> "slee" Then
                            ' Rethrown so that the outer handler shows the error box. Sleep
                            ' entries fall through with empty text and no message.
                            Throw exc
                        End If
                    Catch exc2 As Exception
                        Try
                            MessageBox.Show("Sorry, but apparanetly we just hit a bug and it has splatted all over the windshield..." & Microsoft.VisualBasic.vbCrLf & "Please be kind and save your project then email it along with the text file to: " & Microsoft.VisualBasic.vbCrLf & Microsoft.VisualBasic.vbCrLf & vbTab & "support@audiosync.example" & Microsoft.VisualBasic.vbCrLf & Microsoft.VisualBasic.vbCrLf & "We'll fix it ASAP. Sorry for the inconvenience.", "Error - Please email support@audiosync.example", MessageBoxButtons.OK, MessageBoxIcon.Error)

                        Catch exc4 As Exception
                        End Try
                    End Try
                End Try

            ElseIf i = cnt - 1 Then
                ' The last entry takes everything from its position to the end of the lyrics.
                strAfterText = Mid(rtxLyrics.Text, lvwStorage(i).lvwPosition, rtxLyrics.TextLength - lvwStorage(i).lvwPosition + 1)
            Else
                Try
                    MessageBox.Show("Sorry, but apparanetly we just hit a bug and it has splatted all over the windshield... err... I mean screen..." & Microsoft.VisualBasic.vbCrLf & "Please be kind and save your project then email it along with the text file to: " & Microsoft.VisualBasic.vbCrLf & Microsoft.VisualBasic.vbCrLf & vbTab & "support@audiosync.example" & Microsoft.VisualBasic.vbCrLf & Microsoft.VisualBasic.vbCrLf & "We'll fix the bug ASAP. Sorry for the inconvenience.", "Error - Please email support@audiosync.example", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Catch exc3 As Exception
                End Try
            End If

            Dim typeBeginning As String = LCase(Mid(itemType, 1, 5))

            ' Title entries emit no sync block of their own. Their text is kept in strTitleText and
            ' shown as the header line of later entries. A type longer than six characters marks
            ' the title as persisting.
            If typeBeginning = "title" Then
                ' A type longer than six characters sets partOfTitle, which lets the title repeat
                ' on later entries. Otherwise the title is shown only on the entry directly after
                ' it.
                Dim itemLength As Integer = itemType.Length
                If itemLength > 6 Then
                    strTitleText = strAfterText
                    partOfTitle = True
                ElseIf itemLength <= 6 Then
                    strTitleText = strAfterText
                    partOfTitle = False
                End If

            ElseIf typeBeginning <> "title" Then


                ' SAMI uses the millisecond time as it is.
                samiBody.Append("<sync start=""" & lvwStorage(i).lvwTime & """>" & Microsoft.VisualBasic.vbCrLf)

                ' QuickTime takes the first 12 characters of fnMs2Time's text, and RealText below
                ' takes the first 11. The QuickTime header declares a timescale of 1000.
                qtBody.Append("[" & Mid(fnMs2Time(lvwStorage(i).lvwTime).ToString, 1, 12) & "]" & Microsoft.VisualBasic.vbCrLf)


                realBody.Append("<time begin=""" & Mid(fnMs2Time(lvwStorage(i).lvwTime).ToString, 1, 11) & """/><clear/>" & Microsoft.VisualBasic.vbCrLf)
                ' This is the header paragraph. The SAMI header styles id source as yellow,
                ' left-aligned text, and RealText uses the title font settings from rpRealUse.
                samiBody.Append(vbTab & "<p class=""encc"" id=""source"">")
                qtBody.Append("{justify:left}")
                realBody.Append("<font size=""" & rpRealUse.intTitleSize.ToString & """ face=""" & rpRealUse.strTitleFontFace.ToString & """ color=""" & rpRealUse.strTitleColor.ToString & """>")
                ' The first entry gets an empty header paragraph, because there is no earlier
                ' title.
                If i > 0 Then
                    strPreviousType = lvwStorage(i - 1).lvwType
                    ' With a persisting title, only entries whose type is longer than six
                    ' characters repeat it, and the others get a blank line. Without persistence,
                    ' the title appears only when the previous entry was the title itself.
                    If partOfTitle Then

                        If partOfTitle = TEXT_TITLE Then

                            Dim typeLength As Integer = itemType.Length
                            If typeLength > 6 Then
                                samiBody.Append(fnCrLf2Html(strTitleText) & Microsoft.VisualBasic.vbCrLf)
                                qtBody.Append(fnRemoveWhiteSpace(strTitleText) & Microsoft.VisualBasic.vbCrLf)
                                realBody.Append(fnRemoveWhiteSpace(strTitleText) & "<br>" & Microsoft.VisualBasic.vbCrLf)
                            ElseIf typeLength > 6 Then

                            Else
                                ' A blank placeholder is written in each format, so the header
                                ' slot is still present.
                                samiBody.Append("&nbsp; " & Microsoft.VisualBasic.vbCrLf)
                                qtBody.Append(" " & Microsoft.VisualBasic.vbCrLf)
                                realBody.Append("<br> " & Microsoft.VisualBasic.vbCrLf)
                            End If
                        Else

                        End If
                    Else


                        If LCase(Mid(strPreviousType, 1, 5)) = "title" Then
                            samiBody.Append(fnCrLf2Html(strTitleText) & Microsoft.VisualBasic.vbCrLf)
                            qtBody.Append(fnRemoveWhiteSpace(strTitleText) & Microsoft.VisualBasic.vbCrLf)
                            realBody.Append(fnRemoveWhiteSpace(strTitleText) & "<br>" & Microsoft.VisualBasic.vbCrLf)
                        Else
                            samiBody.Append("&nbsp;" & Microsoft.VisualBasic.vbCrLf)
                            qtBody.Append(" " & Microsoft.VisualBasic.vbCrLf)
                            realBody.Append("<br> " & Microsoft.VisualBasic.vbCrLf)
                        End If

                    End If
                End If


                ' Closes the header paragraph in SAMI and RealText. QuickTime needs no closing
                ' markup here.
                samiBody.Append(vbTab & "</p>" & Microsoft.VisualBasic.vbCrLf)
                realBody.Append("</font>" & Microsoft.VisualBasic.vbCrLf)

                ' This is the body paragraph. SAMI centers it through the default p style,
                ' QuickTime with {justify:center} and RealText with <center>.
                samiBody.Append(vbTab & "<p class=""encc"">")
                qtBody.Append("{justify:center}")
                realBody.Append("<center>")
                ' Entries whose type is neither text nor sleep get an empty body.
                If LCase(Mid(itemType, 1, 4)) = "text" Then
                    samiBody.Append(fnCrLf2Html(strAfterText) & Microsoft.VisualBasic.vbCrLf)
                    qtBody.Append(fnRemoveWhiteSpace(strAfterText) & Microsoft.VisualBasic.vbCrLf)
                    realBody.Append(fnRemoveWhiteSpace(strAfterText) & Microsoft.VisualBasic.vbCrLf)
                ElseIf LCase(Mid(itemType, 1, 4)) = "slee" Then

                    samiBody.Append("&nbsp; " & Microsoft.VisualBasic.vbCrLf)
                    qtBody.Append(" " & Microsoft.VisualBasic.vbCrLf)
                    realBody.Append(" " & Microsoft.VisualBasic.vbCrLf)
                End If

                samiBody.Append(vbTab & "</p>" & Microsoft.VisualBasic.vbCrLf)
                qtBody.Append("")
                realBody.Append("</center><br>" & Microsoft.VisualBasic.vbCrLf)


                ' Only SAMI closes each block. In QuickTime the next timestamp starts the next
                ' caption, and in RealText the <clear/> after each time does the same.
                samiBody.Append("</sync>" & Microsoft.VisualBasic.vbCrLf & Microsoft.VisualBasic.vbCrLf)

            End If

        Next i

        ' The preview box shows the SAMI body without its header and footer.
        rtxSyncView.Text = samiBody.ToString
        ' Header and footer strings are built again for each box and each file.
        ' fnSmilRealTextHeader runs twice, so with no media loaded its warning can appear twice.
        rtxSami.Text = fnSamiHeader() & samiBody.ToString & fnSamiFooter()
        rtxQuickTimeText.Text = fnQuickTimeTextHeader() & qtBody.ToString() & fnQuickTimeTextFooter()
        rtxRealText.Text = fnSmilRealTextHeader() & realBody.ToString & fnSmilRealTextFooter()

        ' Each temp file has a fixed name and replaces the previous run's output.
        fnWriteTempSami(fnSamiHeader() & samiBody.ToString & fnSamiFooter())


        fnWriteTempQuickTimeText(fnQuickTimeTextHeader() & qtBody.ToString & fnQuickTimeTextFooter())


        fnWriteTempSmilRealText(fnSmilRealTextHeader() & realBody.ToString & fnSmilRealTextFooter())

        samiBody = Nothing
        qtBody = Nothing
        realBody = Nothing

    End Sub

    ''' <summary>
    ''' Creates AudioWASPtmp next to the executable if needed, deletes any old Sami.smi, records the
    ''' path in waspSamiTmpFile and writes the whole string. A failed delete or write throws out to
    ''' the caller.
    ''' </summary>
    Private Function fnWriteTempSami(ByVal strSami As String) As Boolean
        If Directory.Exists(Application.StartupPath & "\AudioWASPtmp") = False Then
            Directory.CreateDirectory((Application.StartupPath & "\AudioWASPtmp"))
        End If
        'If your current directory has an old file,
        ' you'll end up with exactly what you started with. Let's delete that first.
        If File.Exists(Application.StartupPath & "\AudioWASPtmp\Sami.smi") Then
            File.Delete(Application.StartupPath & "\AudioWASPtmp\Sami.smi")
        End If
        waspSamiTmpFile = Application.StartupPath & "\AudioWASPtmp\Sami.smi"

        Dim objWriter As New System.IO.StreamWriter(waspSamiTmpFile)
        objWriter.Write(strSami)
        objWriter.Flush()
        objWriter.Close()
        objWriter = Nothing
    End Function

    ''' <summary>
    ''' Same steps as the SAMI writer, for RealText.rt, recording the path in
    ''' waspSmilRealTextTmpFile.
    ''' </summary>
    Private Function fnWriteTempSmilRealText(ByVal strSmilRealText As String) As Boolean
        If Directory.Exists(Application.StartupPath & "\AudioWASPtmp") = False Then
            Directory.CreateDirectory((Application.StartupPath & "\AudioWASPtmp"))
        End If


        'If your current directory has an old file,
        ' you'll end up with exactly what you started with. Let's delete that first.

        If File.Exists(Application.StartupPath & "\AudioWASPtmp\RealText.rt") Then
            File.Delete(Application.StartupPath & "\AudioWASPtmp\RealText.rt")
        End If
        waspSmilRealTextTmpFile = Application.StartupPath & "\AudioWASPtmp\RealText.rt"

        Dim objWriter As New System.IO.StreamWriter(waspSmilRealTextTmpFile)
        objWriter.Write(strSmilRealText)
        objWriter.Flush()
        objWriter.Close()
        objWriter = Nothing
    End Function


    ''' <summary>
    ''' Same steps for QuickTimeText.txt, except that a failed delete is swallowed. The StreamWriter
    ''' then overwrites the file or throws if it cannot open it.
    ''' </summary>
    Private Function fnWriteTempQuickTimeText(ByVal strQuickTimeText As String) As Boolean

        If Directory.Exists(Application.StartupPath & "\AudioWASPtmp") = False Then
            Directory.CreateDirectory((Application.StartupPath & "\AudioWASPtmp"))
        End If

        Dim objWriter As System.IO.StreamWriter

        'If your current directory has an old file,
        ' you'll end up with exactly what you started with. Let's delete that first.
        Try
            If File.Exists(Application.StartupPath & "\AudioWASPtmp\QuickTimeText.txt") Then
                File.Delete(Application.StartupPath & "\AudioWASPtmp\QuickTimeText.txt")
            End If
        Catch exc As Exception
        End Try

        waspQuickTimeTextTmpFile = Application.StartupPath & "\AudioWASPtmp\QuickTimeText.txt"

        objWriter = New System.IO.StreamWriter(waspQuickTimeTextTmpFile)
        objWriter.Write(strQuickTimeText)
        objWriter.Flush()
        objWriter.Close()
        objWriter = Nothing
    End Function

    ''' <summary>
    ''' Builds a fixed SAMI preamble. Its CSS gives plain paragraphs white centered text on black,
    ''' and the source id left-aligned yellow text. The encc class tags captions as US English
    ''' closed captions, and the body stays open for the sync blocks.
    ''' </summary>
    Private Function fnSamiHeader() As String
        Dim samiHead As New StringBuilder()
        samiHead.Append("<SAMI>" & Microsoft.VisualBasic.vbCrLf)
        samiHead.Append("" & Microsoft.VisualBasic.vbCrLf)
        samiHead.Append("<head>" & Microsoft.VisualBasic.vbCrLf)
        samiHead.Append("    " & "<copyright=""2004 Zallalix"">" & Microsoft.VisualBasic.vbCrLf)
        samiHead.Append("    " & "<title></title>" & Microsoft.VisualBasic.vbCrLf)
        samiHead.Append("" & Microsoft.VisualBasic.vbCrLf)
        samiHead.Append("    " & "<style type=""text/css"">" & Microsoft.VisualBasic.vbCrLf)
        samiHead.Append("    " & "<!--" & Microsoft.VisualBasic.vbCrLf)
        samiHead.Append("        p { " & Microsoft.VisualBasic.vbCrLf)
        samiHead.Append("            font-size:12pt;" & Microsoft.VisualBasic.vbCrLf)
        samiHead.Append("            font-family: Arial;" & Microsoft.VisualBasic.vbCrLf)
        samiHead.Append("            font-weight: normal;" & Microsoft.VisualBasic.vbCrLf)
        samiHead.Append("            color: #ffffff;" & Microsoft.VisualBasic.vbCrLf)
        samiHead.Append("            background-color: #000000;" & Microsoft.VisualBasic.vbCrLf)
        samiHead.Append("            text-align: center;" & Microsoft.VisualBasic.vbCrLf)
        samiHead.Append("        }" & Microsoft.VisualBasic.vbCrLf)
        samiHead.Append("" & Microsoft.VisualBasic.vbCrLf)
        samiHead.Append("        .encc { name: english;" & Microsoft.VisualBasic.vbCrLf)
        samiHead.Append("            lang: en-us-cc; }" & Microsoft.VisualBasic.vbCrLf)
        samiHead.Append("" & Microsoft.VisualBasic.vbCrLf)
        samiHead.Append("" & Microsoft.VisualBasic.vbCrLf)
        samiHead.Append("        #source {" & Microsoft.VisualBasic.vbCrLf)
        samiHead.Append("            font-size:12pt;" & Microsoft.VisualBasic.vbCrLf)
        samiHead.Append("            font-family: arial;" & Microsoft.VisualBasic.vbCrLf)
        samiHead.Append("            font-weight: normal;" & Microsoft.VisualBasic.vbCrLf)
        samiHead.Append("            color: #ffff00;" & Microsoft.VisualBasic.vbCrLf)
        samiHead.Append("            background-color: #000000;" & Microsoft.VisualBasic.vbCrLf)
        samiHead.Append("            text-align: left;" & Microsoft.VisualBasic.vbCrLf)
        samiHead.Append("            margin-bottom: -6pt;" & Microsoft.VisualBasic.vbCrLf)
        samiHead.Append("        }" & Microsoft.VisualBasic.vbCrLf)
        samiHead.Append("    " & "-->" & Microsoft.VisualBasic.vbCrLf)
        samiHead.Append("    " & "</style>" & Microsoft.VisualBasic.vbCrLf)
        samiHead.Append("</head>" & Microsoft.VisualBasic.vbCrLf)
        samiHead.Append("" & Microsoft.VisualBasic.vbCrLf)
        samiHead.Append("<body>" & Microsoft.VisualBasic.vbCrLf)
        Return samiHead.ToString
    End Function 'end fnSamiHeader

    ''' <summary>
    ''' Closes the body and SAMI elements opened by fnSamiHeader.
    ''' </summary>
    Private Function fnSamiFooter() As String
        Dim samiFoot As New StringBuilder()
        samiFoot.Append("" & Microsoft.VisualBasic.vbCrLf & "</body>")
        samiFoot.Append("" & Microsoft.VisualBasic.vbCrLf & "</SAMI>" & Microsoft.VisualBasic.vbCrLf)
        Return samiFoot.ToString
    End Function

    ''' <summary>
    ''' Builds the RealText window tag from rpRealUse settings and the media length. The length is
    ''' in seconds, times 1000, run through fnMs2Time and cut to 11 characters like each caption
    ''' time. Any exception, such as no media being loaded, shows a warning and returns only what
    ''' was appended before the failure.
    ''' </summary>
    Private Function fnSmilRealTextHeader() As String

        Dim realHead As New StringBuilder()

        Try
            realHead.Append("<window ")
            realHead.Append("bgcolor=""" & rpRealUse.strMediaBackgroundcolor.ToString & """ ")
            realHead.Append("wordwrap=""" & rpRealUse.blnWordWrap.ToString & """ ")
            realHead.Append("duration=""" & Mid(fnMs2Time(wmpPlayer.currentMedia.duration * 1000).ToString, 1, 11) & """ ")
            realHead.Append("width=""" & rpRealUse.intWidthCaptionRegion.ToString & """ ")
            realHead.Append("height=""" & rpRealUse.intHeightCaptionRegion.ToString & """ ")
            realHead.Append(" >" & Microsoft.VisualBasic.vbCrLf)
            realHead.Append("<font ")
            realHead.Append("color=""" & rpRealUse.strTextColor.ToString & """ ")
            realHead.Append("size=""" & rpRealUse.intTextSize.ToString & """ ")
            realHead.Append("face=""" & rpRealUse.strTextFontFace.ToString & """ ")
            realHead.Append(" >" & Microsoft.VisualBasic.vbCrLf)
        Catch exc As Exception
            MessageBox.Show("You're trying to create something from nothing." & Microsoft.VisualBasic.vbCrLf & Microsoft.VisualBasic.vbCrLf & "Make sure that you have an audio file loaded and that you have some synchronization data." & Microsoft.VisualBasic.vbCrLf & Microsoft.VisualBasic.vbCrLf & "No work has been done.", "RealText file generation failed...", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

        Return realHead.ToString


    End Function

    ''' <summary>
    ''' Closes the font and window elements that fnSmilRealTextHeader opens.
    ''' </summary>
    Private Function fnSmilRealTextFooter() As String
        Dim realFoot As New StringBuilder()
        realFoot.Append("" & Microsoft.VisualBasic.vbCrLf & "</font>")
        realFoot.Append("" & Microsoft.VisualBasic.vbCrLf & "</window>")

        Return realFoot.ToString

    End Function

    ''' <summary>
    ''' The QuickTime text header declares millisecond units, matching the 1000 used when converting
    ''' times.
    ''' </summary>
    Private Function fnQuickTimeTextHeader() As String
        Dim qtHead As New StringBuilder()
        qtHead.Append("{QTtext}" & Microsoft.VisualBasic.vbCrLf)
        qtHead.Append("{timescale: 1000}" & Microsoft.VisualBasic.vbCrLf)

        Return qtHead.ToString

    End Function


End Class
