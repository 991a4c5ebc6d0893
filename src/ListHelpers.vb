''' <summary>
''' Helpers for batched list updates and hashed string keys. BeginListUpdate suspends layout,
''' drawing and input on a list, and SelectIndices closes that batch: it resizes columns, sets the
''' selection, resumes the list, notifies ChangeWatcher and focuses it. JoinAndHash and
''' BuildProfileKey turn strings into one key through HashUtil.
''' </summary>
Module ListHelpers
  Friend Sub BeginListUpdate(ByVal pListView As System.Windows.Forms.ListView)
    pListView.SuspendLayout()
    pListView.BeginUpdate()
    pListView.Enabled = False
  End Sub

  Friend Sub SelectIndices(
    ByVal pListView As System.Windows.Forms.ListView, ByVal pIndices As List(Of Integer))

    On Error Resume Next
    Static tSender As Object
    Static tArgs As EventArgs

    If pListView.Items.Count > 0 Then
      ListLayout.AutoSizeColumns(pListView)
    End If

    Dim tUltimo As Integer
    If pListView.Items.Count > 0 AndAlso pIndices.Count > 0 Then
      ' Rewrites the selection only when one index is requested or when the selected count differs
      ' from the requested count.
      If pIndices.Count = 1 OrElse pListView.SelectedIndices.Count <> pIndices.Count Then
        For tIndice As Integer = 0 To pListView.Items.Count - 1
          With pListView.Items(tIndice)
            If Not pIndices.Contains(tIndice) Then
              If .Selected Then .Selected = False
            Else
              If Not .Selected Then .Selected = True
              tUltimo = tIndice
            End If
          End With
        Next
        ' Scrolls to the highest requested index found; it stays 0 when none is in range.
        pListView.EnsureVisible(tUltimo)
      End If
    End If

    ' Undoes BeginListUpdate even when the list or the index list is empty.
    pListView.Enabled = True
    pListView.ResumeLayout()
    pListView.EndUpdate()
    ChangeWatcher.OnWatchedControlChanged(tSender, tArgs)
    pListView.Focus()
  End Sub

  ''' <summary>
  ''' Example: {"ab", "cd"} hashes "ab|cd" and returns "a" + that hash + "d". An empty first or last
  ''' string adds no character at that end, and an empty list gives an empty string.
  ''' </summary>
  Friend Function JoinAndHash(ByVal pLista As List(Of String)) As String

    If pLista.Count < 1 Then Return String.Empty
    Dim Lista As String
    Dim Embaralhar As New Text.StringBuilder
    For Each Tratamento As String In pLista
      With Embaralhar
        If .Length > 0 Then .Append("|"c)
        .Append(Tratamento)
      End With
    Next

    Lista = HashUtil.ComputeHash(Embaralhar.ToString)

    Embaralhar = New Text.StringBuilder()
    With Embaralhar

      If pLista(0).Length > 0 Then .Append(pLista(0).Substring(0, 1))

      .Append(Lista)

      If pLista(pLista.Count - 1).Length > 0 Then _
        .Append(pLista(pLista.Count - 1).Substring(pLista(pLista.Count - 1).Length - 1, 1))
    End With

    Lista = Embaralhar.ToString
    Return Lista
  End Function

  ''' <summary>
  ''' Example: "x" becomes "|x|" and "|x|" stays as is. The input must be non-empty, because
  ''' Substring(0, 1) is taken.
  ''' </summary>
  Friend Function EnsureDelimiters(ByVal pTratamento As String) As String
    If Not pTratamento.Substring(0, 1) = "|" Then _
      pTratamento = String.Concat("|", pTratamento)

    If Not pTratamento.Substring(pTratamento.Length - 1, 1) = "|" Then _
      pTratamento = String.Concat(pTratamento, "|")

    Return pTratamento
  End Function

  ''' <summary>
  ''' Order matters: the key starts with pTratamento's first character and ends with pTratamento3's
  ''' last.
  ''' </summary>
  Friend Function BuildProfileKey(
    ByVal pTratamento As String, ByVal pTratamento1 As String, ByVal pTratamento2 As String, ByVal pTratamento3 As String) _
    As String

    Dim tEmbaralhar As New List(Of String)
    tEmbaralhar.Add(pTratamento)
    tEmbaralhar.Add(pTratamento1)
    tEmbaralhar.Add(pTratamento2)
    tEmbaralhar.Add(pTratamento3)
    Return JoinAndHash(tEmbaralhar)
  End Function

  Friend Sub OpenLink()
    ' Opens the two joined resource strings with the shell's default handler.
    Process.Start(ResourceStrings.Strings(207) & ResourceStrings.Strings(242))
  End Sub
End Module
