Namespace Bootstrap


''' <summary>
''' Re-indents HTML text by walking it one character at a time and rebuilding it with a line
''' separator and tab indentation around each tag. Format keeps the current depth in
''' cintPromoteOneLevel: an opening tag not matched as special or self-closing is written at the
''' current depth and then raises it, and a closing tag lowers it before being written. aintIndent
''' records, per depth, whether an opening tag was directly followed by another tag, which decides
''' in Compact mode whether the matching closing tag gets its own line. TrimLines runs on the input
''' first and on the rebuilt text last, trimming each line and dropping empty ones.
''' </summary>
Friend Class HtmlFormatter

Public Enum FormatMode As Integer
    Compact = 0
    Expanded = 1
End Enum

Private Const SelfClosingTags As String = "META|%|BR|HR|IMG|LINK|BGSOUND|!DOCTYPE|%@|%="


''' <summary>
''' In Expanded mode every ordinary tag goes on its own line and the content after an opening tag
''' starts one tab deeper. In Compact mode text and a closing tag stay on the opener's line unless
''' the opener was directly followed by another tag. html is ByRef and is replaced with its trimmed
''' form at the start.
''' </summary>
Public Function Format(ByRef mode As FormatMode, ByRef html As String) As String

  Dim bblnInTag As Boolean
  Dim bblnInScript As Boolean
  Dim cintIndentLevel As Short
  ' Indexed by depth: entry n is written when an opening tag raises the depth to n, and is True
  ' when the character right after that tag's closing marker begins another tag. Entry 0 is never
  ' written.
  Dim aintIndent(0) As Boolean
  Dim cintIndex As Integer
  Dim cintIndentLen As Integer
  
  Dim ccharCurr As String
  Dim cintLast As Integer
  Dim cstrCurrTag As String
  Dim cstrOutput As String

Dim cDebug As String
Dim cstrDebug As String
Dim bFound As Boolean
Dim cintIdx1 As Integer
Dim cintIdx2 As Short
Dim bUpOneLevel As Boolean
Dim bUpOneLevelNext As Boolean
Dim carrTagList() As String
Dim cintTagStartIdx As Integer
' The current indentation depth, used as the tab count for each line written; it is never allowed
' below zero.
Dim cintPromoteOneLevel As Integer
Dim cintLastIndent As Short
Dim bIsSGMLTag As Boolean
  
  ' Trims the input's lines first, so leading and trailing spaces already in the text do not end
  ' up next to the new tabs.
  html = TrimLines(html)
  
  'initialize values
  cintIndex = 1
  
  'determine the length of the input string
  cintLast = Len(html)

    ' The end bound is evaluated once, so assigning cintIndex inside the body skips ahead: after a
    ' tag is copied, cintIndex is set to its last character and Next resumes just after it.
    For cintIndex = cintIndex To cintLast
        ccharCurr = Mid(html, cintIndex, 1)
        
    ' The script flag is cleared before the Select, so the character that starts this marker is
    ' then handled by the normal cases.
    If Mid(html, cintIndex, 3) = ResourceStrings.GetString(3412) Then
        bblnInScript = False
    
    End If
    Select Case ccharCurr
        Case ResourceStrings.GetString(3419) ' <
            'test for special cases
            If Mid(html, cintIndex, 4) = ResourceStrings.GetString(3422) Then
                bblnInScript = True '<-- set flag
                cstrOutput = cstrOutput & ResourceStrings.GetString(3419) ' add the extra character we saw in the coditon

            End If
            
            If bblnInScript = False Then
                ' At the last character there is no second character to compare, so it is handled
                ' as an opening tag.
                If Len(html) >= cintIndex + 1 Then
                    If Mid(html, cintIndex, 2) = ResourceStrings.GetString(3431) Then ' </ html end tag
                        bblnInTag = True ' we are getting inside a tag
                    Else
                        bblnInTag = False
                    End If
                Else
                    bblnInTag = False
                    
                End If
                
                If bblnInTag Then
                    ' The scan stops at the first closing marker or at another opener, and either
                    ' way cintIdx1 is left at that position, which the slice below relies on.
                    For cintIdx1 = (cintIndex + 1) To Len(html)
                        If Mid(html, cintIdx1, 1) = ResourceStrings.GetString(3436) Then ' >
                            bFound = True
                            Exit For
                        ElseIf Mid(html, cintIdx1, 1) = ResourceStrings.GetString(3419) Then ' <
                            'found another opening tag without closing the current one
                            bFound = False
                            'exit this for loop
                            Exit For
                        End If
                    Next
                        
                        If bFound Then 'must of found > in the string
                            cintPromoteOneLevel = cintPromoteOneLevel - 1
                            ' Extra closing tags cannot push the depth below zero, which would
                            ' make New String throw on a negative count.
                            If cintPromoteOneLevel < 0 Then cintPromoteOneLevel = 0
                            ' Copies the tag including both markers: with cintIndex 10 and
                            ' cintIdx1 15 it takes 6 characters.
                            cstrCurrTag = Mid(html, cintIndex, (cintIdx1 - cintIndex) + 1)
                            
                            Select Case mode
                                Case FormatMode.Compact
                                            ' The depth was just lowered, so index
                                            ' cintPromoteOneLevel + 1 holds the flag stored when
                                            ' the matching opening tag was written. The UBound
                                            ' test keeps the lookup inside the array, which only
                                            ' grows when tags open. A True flag means the element
                                            ' began with a nested tag, so the closing tag goes on
                                            ' its own line.
                                            If UBound(aintIndent) > cintPromoteOneLevel AndAlso aintIndent(cintPromoteOneLevel + 1) Then
                                                cstrOutput = cstrOutput & ResourceStrings.GetString(3439) & New String(vbTab, cintPromoteOneLevel) & cstrCurrTag & ResourceStrings.GetString(3439)
                                                If cintPromoteOneLevel > 1 Then
                                                cstrOutput = cstrOutput & New String(vbTab, cintPromoteOneLevel - 1)
                                                Else
                                                    '<-- when we promote and follow with another tag this keeps the line starting with the tag indented like the one above the previous start tag was
                                                    cstrOutput = cstrOutput & New String(vbTab, cintPromoteOneLevel)
                                                End If
                                            
                                            Else
                                            
                                                'walk back to the last line delimiter
                                                'we want to shorten the tab by 1 on the last line
                                                If cintIndentLevel > 0 Then
                                                    cintIndentLen = Len(cstrOutput)
                                                    Do While cintIndentLen >= 1
                                                        If Mid(cstrOutput, cintIndentLen, 2) = ResourceStrings.GetString(3439) Then
                                                            If Right(cstrOutput, 1) = ResourceStrings.GetString(3444) Then cstrOutput = Left(cstrOutput, cintIndentLen + 1) & New String(vbTab, cintPromoteOneLevel)
                                                            Exit Do
                                                        End If
                                                    cintIndentLen = cintIndentLen - 1
                                                    Loop
                                                End If
                                                ' Otherwise the closing tag stays on the current
                                                ' line right after the element's text, and a new
                                                ' line at the current depth follows it.
                                                cstrOutput = cstrOutput & cstrCurrTag & ResourceStrings.GetString(3439) & New String(vbTab, cintPromoteOneLevel)
                                            End If
                                Case FormatMode.Expanded
                                            cstrOutput = cstrOutput & _
                                                    ResourceStrings.GetString(3439) & New String(vbTab, cintPromoteOneLevel) & cstrCurrTag & ResourceStrings.GetString(3439) & New String(vbTab, cintPromoteOneLevel)
                            
                            End Select
                            cintIndex = cintIdx1
                        
                        Else
                            'no closing bracket: keep the character as text
                            cstrOutput = cstrOutput & ccharCurr
                        End If
                        
                Else 'inside a complex tag
                    'get the next tag in the list
                    bUpOneLevelNext = False
                    
                    For cintIdx1 = cintIndex + 1 To Len(html)
                        If Mid(html, cintIdx1, 1) = ResourceStrings.GetString(3436) Then ' >
                            bFound = True
                            Exit For
                        
                        ElseIf Mid(html, cintIdx1, 1) = ResourceStrings.GetString(3419) Then '<
                            'found another opening tag without closing the current one
                            bFound = False
                            'exit this for loop
                            Exit For
                        End If
                    Next
                    
                    If bFound Then
                        ' Ends up True only when the character right after this tag's closing
                        ' marker is another opener, meaning the element starts with a nested tag;
                        ' the If below inverts the raw comparison to get there.
                        bUpOneLevelNext = (Mid(html, cintIdx1 + 1, 1) <> ResourceStrings.GetString(3419)) '<
                        
                        If bUpOneLevelNext Then
                            bUpOneLevelNext = False 'there was no next tag
                        Else
                            bUpOneLevelNext = True
                        End If
                        
                        cstrCurrTag = Mid(html, cintIndex, (cintIdx1 - cintIndex) + 1)
                        bIsSGMLTag = False
                            
                        ' Tags matching these end or start patterns are written without changing
                        ' the depth, as are the names on the list checked below.
                        If Right(cstrCurrTag, 2) = ResourceStrings.GetString(3447) Or Right(cstrCurrTag, 3) = ResourceStrings.GetString(3452) Or _
                                        Right(cstrCurrTag, 3) = ResourceStrings.GetString(3412) Or _
                                        Left(cstrCurrTag, 3) = ResourceStrings.GetString(3459) Then
                            
                            bIsSGMLTag = True
                        Else
                            'test if it was one of our self closing tags
                            carrTagList = Split(ResourceStrings.GetString(3466), ResourceStrings.GetString(3555))
                            'compare this tag against the list
                            If InStr(1, cstrCurrTag, ResourceStrings.GetString(3558)) Then
                                ' If the tag contains the delimiter, the name is the text before
                                ' its first occurrence minus the leading character. Otherwise it
                                ' is the whole tag minus its first and last characters, so a
                                ' 6-character tag yields characters 2 to 5.
                                cstrDebug = Left(cstrCurrTag, InStr(1, cstrCurrTag, ResourceStrings.GetString(3558)) - 1) '. parse first word out
                                cstrDebug = Right(cstrDebug, Len(cstrDebug) - 1)
                                cstrDebug = UCase(cstrDebug)
                            Else
                                cstrDebug = Left(cstrCurrTag, Len(cstrCurrTag) - 1)
                                cstrDebug = Right(cstrDebug, Len(cstrDebug) - 1)
                                cstrDebug = UCase(cstrDebug)
                            End If
                            
                            For cintIdx2 = LBound(carrTagList) To UBound(carrTagList)
                                If UCase(carrTagList(cintIdx2)) = cstrDebug Then
                                    bIsSGMLTag = True
                                    Exit For
                                End If
                            Next
                        End If
                        
                        If bIsSGMLTag Then
                            Select Case mode
                                Case FormatMode.Compact
                                ' Each separator inside a multi-line tag is followed by the
                                ' current tabs, so its continuation lines line up with the tag;
                                ' Compact and Expanded write these tags identically.
                                cstrCurrTag = Replace(cstrCurrTag, ResourceStrings.GetString(3439), ResourceStrings.GetString(3439) & New String(vbTab, cintPromoteOneLevel))
                                    cstrOutput = cstrOutput & ResourceStrings.GetString(3439) & New String(vbTab, cintPromoteOneLevel) & cstrCurrTag
                                    
                                Case FormatMode.Expanded
                                cstrCurrTag = Replace(cstrCurrTag, ResourceStrings.GetString(3439), ResourceStrings.GetString(3439) & New String(vbTab, cintPromoteOneLevel))
                                    cstrOutput = cstrOutput & ResourceStrings.GetString(3439) & New String(vbTab, cintPromoteOneLevel) & cstrCurrTag
                                    
                                End Select
                            cintIndex = cintIdx1
                        Else
                            cstrCurrTag = Replace(cstrCurrTag, ResourceStrings.GetString(3439), ResourceStrings.GetString(3439) & New String(vbTab, cintPromoteOneLevel))
                            Select Case mode
                                Case FormatMode.Compact
                                    cstrOutput = cstrOutput & ResourceStrings.GetString(3439) & New String(vbTab, cintPromoteOneLevel) & cstrCurrTag
                                    
                                Case FormatMode.Expanded
                                    ' Expanded also starts a new line one tab deeper, so the
                                    ' element's content begins on its own line.
                                    cstrOutput = cstrOutput & ResourceStrings.GetString(3439) & New String(vbTab, cintPromoteOneLevel) & cstrCurrTag & ResourceStrings.GetString(3439) & New String(vbTab, cintPromoteOneLevel + 1)
                            
                            End Select
                            ' The depth is raised only after the tag is written, so the opener
                            ' sits at the outer depth and what follows is indented.
                            cintPromoteOneLevel = cintPromoteOneLevel + 1
                                                        
                            cintIndex = cintIdx1 'skip ahead to the end of this tag
                                                        
                            'error handling
                            If UBound(aintIndent) < cintPromoteOneLevel Then ReDim Preserve aintIndent(cintPromoteOneLevel)
                            ' ReDim Preserve grows the array to at least the new depth and keeps
                            ' earlier flags; the array never shrinks, and a depth's flag is
                            ' rewritten each time that depth is entered again.
                            aintIndent(cintPromoteOneLevel) = bUpOneLevelNext
                        End If
                    Else
                        ' An opener with no closing marker before the next opener or the end is
                        ' left out of the output, and its position is added to cDebug, which is
                        ' printed to debug output after the loop.
                        cDebug = cDebug & ResourceStrings.GetString(3561) & CStr(cintIndex) & ResourceStrings.GetString(3439)
                    End If
                        
                End If
            End If
            
        ' Each of these two characters is replaced by a separator plus the current tabs; when the
        ' pair starting here equals the separator, the second character is skipped so the pair is
        ' written only once.
        Case ResourceStrings.GetString(3616), ResourceStrings.GetString(3619)
            cstrOutput = cstrOutput & ResourceStrings.GetString(3439) & New String(vbTab, cintPromoteOneLevel)
            If Len(html) > cintIndex + 1 Then
                If Mid(html, cintIndex, 2) = ResourceStrings.GetString(3439) Then
                    cintIndex = cintIndex + 1
                End If
            End If
                    
        Case Else
            cstrOutput = cstrOutput & ccharCurr
    End Select
    
Next
Debug.Print(cDebug)
    ' Leading tabs survive this pass because VB's Trim removes spaces only, while the empty lines
    ' created by consecutive separators above are dropped.
    Format = TrimLines(cstrOutput)
            
End Function

''' <summary>
''' Splits on the separator, trims each line and rejoins only the non-empty ones with the separator;
''' text is ByRef but is not assigned.
''' </summary>
Private Function TrimLines(ByRef text As String) As String
    
    Dim carrData() As String
    Dim cstrOutput As String
    Dim cOnce As Integer
    
        carrData = Split(text, ResourceStrings.GetString(3439))
    
    For cOnce = LBound(carrData) To UBound(carrData)
        carrData(cOnce) = Trim(carrData(cOnce))
        ' The swap of 3558 to Chr(254) and of 3444 to 3558 is in place for the emptiness test
        ' below, so Trim treats characters 3444 the way it treats 3558; both replacements are
        ' undone after joining.
        carrData(cOnce) = Replace(carrData(cOnce), ResourceStrings.GetString(3558), Chr(254))
        carrData(cOnce) = Replace(carrData(cOnce), ResourceStrings.GetString(3444), ResourceStrings.GetString(3558))
        If cstrOutput = "" Then
            If Trim(carrData(cOnce)) <> "" Then cstrOutput = carrData(cOnce)
        Else
            If Trim(carrData(cOnce)) <> "" Then cstrOutput = cstrOutput & ResourceStrings.GetString(3439) & carrData(cOnce)
        End If
    Next
    ' Undoes the swap in reverse order, so restored 3444 characters are not confused with the
    ' parked 3558 ones.
    cstrOutput = Replace(cstrOutput, ResourceStrings.GetString(3558), ResourceStrings.GetString(3444))
    cstrOutput = Replace(cstrOutput, Chr(254), ResourceStrings.GetString(3558))
    
    ' Replace does not rescan its own output, so the second pass catches occurrences formed by the
    ' first.
    cstrOutput = Replace(cstrOutput, ResourceStrings.GetString(3622), ResourceStrings.GetString(3439)) '. remove empty lines
    cstrOutput = Replace(cstrOutput, ResourceStrings.GetString(3622), ResourceStrings.GetString(3439))
    TrimLines = cstrOutput
    
End Function
End Class

End Namespace
