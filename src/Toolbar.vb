''' <summary>
''' Spreads the current selection across up to two by four tree panes and two by four document
''' panes, with tfIndex and ttIndex naming the active tree and dfIndex and dtIndex the active
''' document. Lookup and Index highlight one step out from the active pane, while Lookup2 and Index2
''' repeat until nothing new is found. In those two, a pane whose HighLightTextFile or
''' HightLightNode call returns True moves from UMkTree or UMkDoc to MkTree or MkDoc and is then
''' used as a source for panes of the other kind.
''' </summary>
Module Toolbar

    Public Sub tbrDoc_Lookup()
        Dim i, j As Integer

        For i = 0 To 1
            For j = 0 To 3
                ' Context painting runs in every open document pane before other trees are matched
                ' to the active document and focus returns to the active tree.
                If atxDoc(i, j) IsNot Nothing Then HighLightTextFileContext(tfIndex, ttIndex, i, j)
            Next
        Next

        For i = 0 To 1
            For j = 0 To 3
                If i <> tfIndex Or j <> ttIndex Then
                    If tlstTree(i, j) IsNot Nothing Then HightLightNode(i, j, dfIndex, dtIndex)
                End If
            Next
        Next

        tlstTree(tfIndex, ttIndex).Select()

    End Sub


    Public Sub tbrDoc_Index()
        Dim i, j, k, l As Integer

        ' Active tree and document go first; other trees are then matched to the active document
        ' and other documents to the active tree, skipping panes whose control is Nothing.
        HightLightNode(tfIndex, ttIndex, dfIndex, dtIndex)
        HighLightTextFile(tfIndex, ttIndex, dfIndex, dtIndex)
        For i = 0 To 1
            For j = 0 To 3
                If i <> tfIndex Or j <> ttIndex Then
                    If tlstTree(i, j) IsNot Nothing Then HightLightNode(i, j, dfIndex, dtIndex)
                End If
            Next
        Next

        For k = 0 To 1
            For l = 0 To 3
                If k <> dfIndex Or l <> dtIndex Then
                    If atxDoc(k, l) IsNot Nothing Then HighLightTextFile(tfIndex, ttIndex, k, l)
                End If
            Next
        Next

        If tfIndex >= 0 And ttIndex >= 0 Then tlstTree(tfIndex, ttIndex).Select()

    End Sub

    Public Sub tbrDoc_Lookup2()
        Dim i, j, rtf, rdf As Integer

        If NoDocVisible() Then Exit Sub
        MkTree.Clear()
        MkDoc.Clear()
        UMkTree.Clear()
        UMkDoc.Clear()

        ' Active tree starts marked; the active document is marked only if it shows markup for
        ' that tree, and every other visible pane starts unmarked.
        MkTree.Add(New MkIndex(tfIndex, ttIndex))

        If HighLightTextFile(tfIndex, ttIndex, dfIndex, dtIndex) Then
            MkDoc.Add(New MkIndex(dfIndex, dtIndex))
        Else
            UMkDoc.Add(New MkIndex(dfIndex, dtIndex))
        End If

        For i = 0 To 1
            For j = 0 To 3
                If i <> dfIndex Or j <> dtIndex Then
                    If dState(i, j).Visible Then UMkDoc.Add(New MkIndex(i, j))
                End If
            Next
        Next

        For i = 0 To 1
            For j = 0 To 3
                If i <> tfIndex Or j <> ttIndex Then
                    If tState(i, j).Visible Then UMkTree.Add(New MkIndex(i, j))
                End If
            Next
        Next

        ' A total of two means only the active tree and document are visible, leaving nothing to
        ' spread to.
        If MkDoc.Count + UMkDoc.Count + MkTree.Count + UMkTree.Count = 2 Then Exit Sub
        rdf = 1
        rtf = 1
        ' rdf walks MkTree and rtf walks MkDoc, so each marked pane is tried once as a source; the
        ' loop ends when neither cursor has new entries left.
        Do
            While rdf <= MkTree.Count
                i = 1
                While i <= UMkDoc.Count
                    If HighLightTextFile(MkTree(rdf - 1).ifolder, MkTree(rdf - 1).itab, UMkDoc(i - 1).ifolder, UMkDoc(i - 1).itab) Then
                        MkDoc.Add(New MkIndex(UMkDoc(i - 1).ifolder, UMkDoc(i - 1).itab))
                        ' After RemoveAt the next entry takes this slot, so i advances only on a
                        ' miss.
                        UMkDoc.RemoveAt(i - 1)
                    Else
                        i = i + 1
                    End If
                End While
                rdf = rdf + 1
            End While
            While rtf <= MkDoc.Count
                i = 1
                While i <= UMkTree.Count
                    If HightLightNode(UMkTree(i - 1).ifolder, UMkTree(i - 1).itab, MkDoc(rtf - 1).ifolder, MkDoc(rtf - 1).itab) Then
                        MkTree.Add(New MkIndex(UMkTree(i - 1).ifolder, UMkTree(i - 1).itab))
                        UMkTree.RemoveAt(i - 1)
                    Else
                        i = i + 1
                    End If
                End While
                rtf = rtf + 1
            End While
        Loop Until rdf > MkTree.Count And rtf > MkDoc.Count
    End Sub

    Public Sub tbrDoc_Index2()
        Dim i, j, rtf, rdf As Integer

        If NoTreeVisible() Then Exit Sub
        MkTree.Clear()
        MkDoc.Clear()
        UMkTree.Clear()
        UMkDoc.Clear()
        MkDoc.Add(New MkIndex(dfIndex, dtIndex))
        ' t records whether the active tree shows a node for the active document; only then is
        ' that document's text highlighted from that tree.
        Dim t = HightLightNode(tfIndex, ttIndex, dfIndex, dtIndex)
        If t Then
            HighLightTextFile(tfIndex, ttIndex, dfIndex, dtIndex)
            MkTree.Add(New MkIndex(tfIndex, ttIndex))
        Else
            UMkTree.Add(New MkIndex(tfIndex, ttIndex))
        End If

        For i = 0 To 1
            For j = 0 To 3
                If i <> tfIndex Or j <> ttIndex Then
                    If tState(i, j).Visible Then UMkTree.Add(New MkIndex(i, j))
                End If
            Next
        Next

        For i = 0 To 1
            For j = 0 To 3
                If i <> dfIndex Or j <> dtIndex Then
                    If dState(i, j).Visible Then UMkDoc.Add(New MkIndex(i, j))
                End If
            Next
        Next

        If MkDoc.Count + UMkDoc.Count + MkTree.Count + UMkTree.Count = 2 Then
            tlstTree(tfIndex, ttIndex).Select()
            Exit Sub
        End If
        rdf = 1
        rtf = 1
        Do
            While rdf <= MkDoc.Count
                i = 1
                While i <= UMkTree.Count
                    If HightLightNode(UMkTree(i - 1).ifolder, UMkTree(i - 1).itab, MkDoc(rdf - 1).ifolder, MkDoc(rdf - 1).itab) Then
                        ' When t is False, each tree matched from the active document (rdf = 1)
                        ' also highlights that document's text, and the last match leaves its
                        ' range shown.
                        If (Not t) And rdf = 1 Then HighLightTextFile(UMkTree(i - 1).ifolder, UMkTree(i - 1).itab, MkDoc(rdf - 1).ifolder, MkDoc(rdf - 1).itab)
                        MkTree.Add(New MkIndex(UMkTree(i - 1).ifolder, UMkTree(i - 1).itab))
                        UMkTree.RemoveAt(i - 1)
                    Else
                        i = i + 1
                    End If
                End While
                rdf = rdf + 1
            End While
            While rtf <= MkTree.Count
                i = 1
                While i <= UMkDoc.Count
                    If HighLightTextFile(MkTree(rtf - 1).ifolder, MkTree(rtf - 1).itab, UMkDoc(i - 1).ifolder, UMkDoc(i - 1).itab) Then
                        MkDoc.Add(New MkIndex(UMkDoc(i - 1).ifolder, UMkDoc(i - 1).itab))
                        UMkDoc.RemoveAt(i - 1)
                    Else
                        i = i + 1
                    End If
                End While
                rtf = rtf + 1
            End While
        Loop Until rdf > MkDoc.Count And rtf > MkTree.Count

        If tfIndex >= 0 And ttIndex >= 0 Then tlstTree(tfIndex, ttIndex).Select()
    End Sub

End Module
