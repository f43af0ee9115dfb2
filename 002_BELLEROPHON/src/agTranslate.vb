' Translates the display text of a form's controls from English into the current culture's
' two-letter language by scraping a web translation page. DoTranslate walks the control tree with
' GetTranslateList, which skips edit-style controls, writes into each remaining control's Tag the
' property name HasPropety found, and collects it. TranslateList then sends the collected strings
' in batches of 50, one per line, and writes the returned pieces back in collection order. The Tag
' values are the state that links collection to write-back. No request is made when the culture
' tag starts with "en".
Imports System.Reflection

Module agTranslate


    Public Function URLEncode(ByVal Text As String) As String

        Dim i As Integer, c As Integer, result As String

        result = Text

        ' Walks backwards so that turning one character into three never shifts the positions
        ' still to be visited; for example "a&b" becomes "a%26b".
        For i = Len(result) To 1 Step -1

            c = Asc(Mid(result, i, 1))

            Select Case c
                Case 48 To 57, 65 To 90, 97 To 122

                Case 32
                    'convert spaces to pluses
                    Mid(result, i, 1) = "+"
                Case Else
                    ' Hex drops leading zeros, so the padding turns code 10 into "%0A" rather than
                    ' "%A".
                    result = Left(result, i - 1) & "%" & Hex(c).PadLeft(2, "0"c) & Mid(result, i + 1)
            End Select
        Next

        URLEncode = result

    End Function

    Private Function TranslateText(ByVal input As String, ByVal languagePair As String) As String
        Dim url As String = String.Format("http://www.google.com/translate_t?hl=en&text={0}&langpair={1}", URLEncode(input), languagePair)

        Dim webClient As System.Net.WebClient = New System.Net.WebClient

        Dim result As String = webClient.DownloadString(url)
        ' The cut starts 24 characters past the start of the marker, skipping the marker and the
        ' rest of its tag. If either the marker or the closing div is missing, the untranslated
        ' input is returned unchanged.
        Dim markerPos As Integer = result.IndexOf("id=result_box")
        If markerPos < 0 Then Return input
        result = result.Substring(markerPos + 24)
        Dim endPos As Integer = result.IndexOf("</div")
        If endPos < 0 Then Return input
        result = result.Substring(0, endPos)

        Return result
    End Function

    Public Function StringTrans(ByVal myString As String) As String

        Dim Language As String = System.Globalization.CultureInfo.CurrentCulture.IetfLanguageTag

        ' Only the first two characters of the IETF tag are used, so "it-IT" gives the pair
        ' "en|it".
        If Mid(Language, 1, 2) <> "en" Then
            Return TranslateText(myString, "en|" & Mid(Language, 1, 2))
        Else
            Return myString
        End If

    End Function

    Private Sub TranslateList(ByVal myList As Collection)
        Dim Language As String = System.Globalization.CultureInfo.CurrentCulture.IetfLanguageTag

        If Mid(Language, 1, 2) <> "en" Then
            Dim intPosCollection As Integer = 1

            ' Batches of 50 items. With 120 items, p takes the values 1, 51 and 101, and the last
            ' batch holds 20 items.
            For p As Integer = 1 To myList.Count Step 50
                'Create a Query Text
                Dim Testo As String = ""
                Dim TestoIta As String = ""
                Dim Myctl
                For i As Integer = p To p + 49

                    If i > myList.Count Then Exit For

                    Myctl = myList.Item(i)

                    ' Each control adds one line, chosen by the Tag that GetTranslateList wrote.
                    ' The reply is expected to separate these lines with " <br> ".
                    If Myctl.tag = "Text" Then Testo = Testo + Myctl.text + vbCrLf
                    If Myctl.tag = "Caption" Then Testo = Testo + Myctl.caption + vbCrLf
                    If Myctl.tag = "Description" Then Testo = Testo + Myctl.Description + vbCrLf

                Next

                TestoIta = TranslateText(Testo, "en|" + Mid(Language, 1, 2))
                ' The trailing separator makes the last piece end like the others, so the number
                ' of separators equals the number of pieces.
                TestoIta = TestoIta + " <br> "
                ' The service returns apostrophes as "&#39;".
                TestoIta = Replace(TestoIta, "&#39;", "'", 1, TestoIta.Length) ' fix per apostrofi
                ' Pieces are matched to controls only by position. If the counts differ, for
                ' example 49 pieces for 50 controls, the whole batch is dropped and those controls
                ' keep their English text.
                If Split(TestoIta, " <br> ").Length - 1 <> Math.Min(50, myList.Count - p + 1) Then TestoIta = ""

                intPosCollection = p
                ' Each pass cuts off the text before the next 6-character separator and gives it
                ' to the next control. The loop stops when only the final separator is left.
                ' Errors while setting a property are swallowed, so one control cannot stop the
                ' rest of the batch.
                Do While TestoIta.Length > 6
                    Dim intPos As Integer = TestoIta.IndexOf(" <br> ")
                    Dim Sub_S As String = TestoIta.Substring(0, intPos)
                    TestoIta = TestoIta.Substring(intPos + 6)

                    If myList.Item(intPosCollection).tag = "Text" Then
                        Try
                            myList.Item(intPosCollection).text = Sub_S
                        Catch ex As Exception
                        End Try
                        intPosCollection = intPosCollection + 1
                    ElseIf myList.Item(intPosCollection).tag = "Caption" Then
                        Try
                            myList.Item(intPosCollection).caption = Sub_S
                        Catch ex As Exception
                        End Try
                        intPosCollection = intPosCollection + 1
                    ElseIf myList.Item(intPosCollection).tag = "Description" Then
                        Try
                            myList.Item(intPosCollection).Description = Sub_S
                        Catch ex As Exception
                        End Try
                        intPosCollection = intPosCollection + 1
                    End If
                Loop

            Next

        End If

    End Sub

    Public Sub DoTranslate(ByRef MyForm As Object)
        Dim myList As New Collection
        Call GetTranslateList(MyForm.controls, myList)
        Call TranslateList(myList)
    End Sub


    ''' <summary>
    ''' Any control with children is only recursed into, so containers themselves are never
    ''' collected, only leaf controls.
    ''' </summary>
    Private Function GetTranslateList(ByVal myColl As Object, ByRef MyCollection As Collection)
        Dim MyControl As Object
        For Each MyControl In myColl
            If MyControl.controls.count > 0 Then
                Call GetTranslateList(MyControl.controls, MyCollection)
            Else
                ' Input controls are left out, so their contents are never sent or overwritten.
                If TypeOf MyControl Is TextBox Or _
                    TypeOf MyControl Is DateTimePicker Or _
                    TypeOf MyControl Is ComboBox Or _
                    TypeOf MyControl Is DevExpress.XtraEditors.DateEdit Or _
                    TypeOf MyControl Is DevExpress.XtraEditors.ComboBoxEdit Or _
                    TypeOf MyControl Is DevExpress.XtraEditors.TextEdit Then
                    'do nothing
                Else
                    If HasPropety(MyControl) = "Text" Then
                        ' Strings of one character or less, and "...", are not collected.
                        If MyControl.text.length > 1 And MyControl.text <> "..." Then 'Trascuro
                            MyControl.tag = "Text"
                            MyCollection.Add(MyControl)
                        End If
                    End If

                    ' HasPropety returns a single name, so at most one of these three blocks
                    ' applies to each control.
                    If HasPropety(MyControl) = "Caption" Then
                        If MyControl.Caption.length > 1 And MyControl.Caption <> "..." Then 'Trascuro
                            MyCollection.Add(MyControl)
                            MyControl.tag = "Caption"
                        End If
                    End If

                    If HasPropety(MyControl) = "Description" Then
                        If MyControl.Description.length > 1 And MyControl.Description <> "..." Then 'Trascuro
                            MyCollection.Add(MyControl)
                            MyControl.tag = "Description"
                        End If
                    End If
                End If
            End If
        Next
        Return MyCollection
    End Function

    ''' <summary>
    ''' Returns whichever of Caption, Text or Description comes first in the order that
    ''' GetProperties lists, or "NONE". A control that has both Text and Caption therefore gets the
    ''' one listed first, and the runtime does not guarantee that order.
    ''' </summary>
    Public Function HasPropety(ByVal myObject As Object) As String
        Dim myPropertyInfo As PropertyInfo() = (myObject.GetType).GetProperties
        For i As Integer = 0 To myPropertyInfo.Length - 1
            If myPropertyInfo(i).Name.ToString = "Caption" Then
                Return "Caption"
            End If
            If myPropertyInfo(i).Name.ToString = "Text" Then
                Return "Text"
            End If
            If myPropertyInfo(i).Name.ToString = "Description" Then
                Return "Description"
            End If
        Next

        Return "NONE"
    End Function


End Module
