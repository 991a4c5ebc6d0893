Friend NotInheritable Class UpdateCheckForm

#Region " Constructor Code "

  ''' <summary>
  ''' Inner Constructor Code
  ''' </summary>
  ''' <remarks></remarks>
  Public Sub New()

    ' Chamada necessária pelo Windows Form Designer.
    InitializeComponent()
  End Sub

#End Region

  Private _reportEveryResult As Boolean
  ''' <summary>
  ''' Holds the date stamp written to the info file; a parsed response replaces it with today's
  ''' date.
  ''' </summary>
  Private _dateStamp As String
  Private _reportCode As Integer
  Private VersionDownloadLocation As String = StringLookup.GetString(1323644828) & ResourceStrings.Strings(255) & StringLookup.GetString(1323644890)
  Private infoLocation As String = StringLookup.GetString(1323644882)
  ''' <summary>
  ''' Number of one-second pauses the form stays open after a check that showed no message.
  ''' </summary>
  Private max_info_check As Integer = 3

#Region "Vars"

  Private _worker As Threading.Thread
  Private _working As Boolean
  Private _canceled As Boolean
  Private _messageShown As Boolean

#End Region

#Region "Custom Properties"

  Friend Sub SetReportEveryResult(ByVal value As Boolean)
    _reportEveryResult = value
  End Sub

  Friend Sub SetDateStamp(ByVal value As String)
    _dateStamp = value
  End Sub

  Friend Sub SetReportCode(ByVal value As Integer)
    _reportCode = value
  End Sub
#End Region

#Region " Functions "

  ''' <summary>
  ''' Boton Cancelar
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>
  Private Sub BotCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BotCancelar.Click
    On Error Resume Next
    Me.DialogResult = Windows.Forms.DialogResult.Cancel
    Me._canceled = True
  End Sub

  ''' <summary>
  ''' Waits for the worker while pumping messages so its message boxes stay responsive, then aborts
  ''' it.
  ''' </summary>
  Private Sub Formulario_FinsComando(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
    On Error Resume Next
    Me._canceled = True
    While Me._working
      Threading.Thread.Sleep(20)
      Windows.Forms.Application.DoEvents()
    End While
    ' If Load never started the worker, _worker is Nothing and the error is skipped.
    Me._worker.Abort()
  End Sub

  Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    On Error Resume Next

    ' Kept hidden while texts are set, then raised to the front once and released from TopMost.
    Me.Visible = False
    Me.TopMost = True
    With Me
      .BotCancelar.Text = ResourceStrings.Strings(60)
      .Text = ResourceStrings.Strings(22) & StringLookup.GetString(1323643038) & ResourceStrings.Strings(264)
      .LabProcurarActualizacoes.Text = ResourceStrings.Strings(265)
    End With
    Me.Visible = True
    Me.TopLevel = True
    Me.TopMost = True
    Application.DoEvents()
    Me.TopMost = False
    ' Set before the worker starts, so the wait loop below cannot end early.
    Me._working = True

    _worker = New System.Threading.Thread(New System.Threading.ThreadStart(AddressOf cerca_actualizacoes))
    _worker.Priority = Threading.ThreadPriority.Normal
    _worker.IsBackground = True
    ' STA because the worker shows message boxes; background so it cannot keep the process alive.
    _worker.SetApartmentState(Threading.ApartmentState.STA)
    _worker.Start()
    ' Load blocks here until the worker clears _working; DoEvents keeps the form painting and
    ' Cancel clickable.
    While Me._working
      Threading.Thread.Sleep(20)
      Windows.Forms.Application.DoEvents()
    End While

    ' _messageShown is set only right after a message box, so the pause happens only
    ' when no message appeared.
    If Not Me._canceled And Not Me._messageShown Then
      Me.TopLevel = True
      Me.TopMost = True
      Windows.Forms.Application.DoEvents()
      Me.TopMost = False
      ' With max_info_check = 3 this lasts about three seconds, cut short by Cancel.
      For i As Integer = 1 To max_info_check
        Threading.Thread.Sleep(1000)
        Windows.Forms.Application.DoEvents()
        If Me._canceled Then Exit For
      Next
    End If
    ' Close raises FormClosing, which finds the worker already finished.
    Me.Close()
  End Sub

  ''' <summary>
  ''' Method that checks the assembly version agains a version hosted  remotly
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub cerca_actualizacoes()
    'define and create an empty stream reader object
    Dim get_version_result As System.IO.StreamReader
    'define a web request object
    Dim version_request As System.Net.WebRequest
    'define a web response object
    Dim version_response As System.Net.WebResponse
    'define a string that will contain the version information
    Dim version_info As String
    'definr a set of variables that will be loaded with version numbers
    Dim installed_version_number As String
    'definr a set of variables that will be loaded with version numbers
    Dim last_version_number As String

    'create the web request object
    version_request = System.Net.WebRequest.Create(Me.VersionDownloadLocation)
    Dim cipher As New TripleDesCipher

    Try
      'get the web response from the server
      version_response = version_request.GetResponse
      'load the stream reader object with the web response stream
      get_version_result = New System.IO.StreamReader(version_response.GetResponseStream)
      'read the version container file from the stream
      Dim filecontents As String = get_version_result.ReadToEnd
      get_version_result.Close()
      version_response.Close()

      ' A cancel during the download shows nothing and writes no file.
      If Not Me._canceled Then
        'if the file contents has length at least of 18 characters
        If filecontents.Length >= 18 And filecontents.Contains(StringLookup.GetString(1323643028)) Then
          ' A<sep>B<sep>C gives hosted_version_number = A (compared with the installed version),
          ' last_version_number = B, version_info = C; the +1 skips a one-character separator.
          Dim hosted_version_number As String = filecontents.Substring(0, filecontents.IndexOf(StringLookup.GetString(1323643028)))
          version_info = filecontents.Substring(filecontents.IndexOf(StringLookup.GetString(1323643028)) + 1, filecontents.Length - filecontents.IndexOf(StringLookup.GetString(1323643028)) - 1)

          'define a variable that will be loaded with a string that describes the hosted version
          If version_info.Contains(StringLookup.GetString(1323643028)) Then
            last_version_number = version_info.Substring(0, version_info.IndexOf(StringLookup.GetString(1323643028)))
            'remove the current version string from the info string
            version_info = version_info.Substring(version_info.IndexOf(StringLookup.GetString(1323643028)) + 1, version_info.Length - version_info.IndexOf(StringLookup.GetString(1323643028)) - 1)
          Else
            ' Without a second separator the whole remainder is the last version and the info text
            ' is empty.
            last_version_number = version_info
            'remove the current version string from the info string
            version_info = String.Empty
          End If

          'load the installed_version_number with the current version number
          installed_version_number = My.Application.Info.Version.ToString
          'call the class that will handle the version check
          If IsNewerVersion(hosted_version_number, installed_version_number) Then
            ' An empty info text falls back to a fixed lookup string.
            If version_info = String.Empty Then
              version_info = StringLookup.GetString(1323643052)
            End If
            ' Template placeholders are filled with the installed version, the hosted version, the last
            ' version and the info text.
            System.Windows.Forms.MessageBox.Show(ResourceStrings.Strings(262).Replace(StringLookup.GetString(1323643066), StringLookup.GetString(1323643060)).Replace(StringLookup.GetString(1323643085), installed_version_number).Replace(StringLookup.GetString(1323643092), hosted_version_number).Replace(StringLookup.GetString(1323643131), last_version_number).Replace(StringLookup.GetString(1323643144), version_info), ResourceStrings.Strings(263), MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Marks that a message was shown, so Load skips its pause.
            Me._messageShown = True
            sitio_web()

            ' When not reporting every result, the old stamp is stored before the date update
            ' below.
            If Not Me._reportEveryResult Then
              cipher = New TripleDesCipher
              FileHelper.WriteBytes(Me.infoLocation, cipher.EncryptString(SettingsSerializer.FormatLogEntry(Me._reportCode, Me._dateStamp, AppHost.Forms.MainForm.GetOptionsForm().GetUpdateCheckBox().Checked.ToString)))
            End If
          ElseIf Me._reportEveryResult Then
            'Alert only if there's no new update available
            System.Windows.Forms.MessageBox.Show(ResourceStrings.Strings(260).Replace(StringLookup.GetString(1323643066), StringLookup.GetString(1323643060)).Replace(StringLookup.GetString(1323643085), installed_version_number).Replace(StringLookup.GetString(1323643092), hosted_version_number).Replace(StringLookup.GetString(1323643131), last_version_number), ResourceStrings.Strings(261), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me._messageShown = True
          Else
            cipher = New TripleDesCipher
            FileHelper.WriteBytes(Me.infoLocation, cipher.EncryptString(SettingsSerializer.FormatLogEntry(Me._reportCode, Me._dateStamp, AppHost.Forms.MainForm.GetOptionsForm().GetUpdateCheckBox().Checked.ToString)))
          End If
          ' Year, then month and day padded to two digits (March gives 03), joined by a separator.
          Me._dateStamp = (String.Concat(Date.Now.Year.ToString, StringLookup.GetString(1323643167), Date.Now.Month.ToString.PadLeft(2, "0"c), StringLookup.GetString(1323643167), Date.Now.Day.ToString.PadLeft(2, "0"c)))
          'write the date stamp to the file to avoid future warnings
          cipher = New TripleDesCipher
          ' Every parsed response ends with the file rewritten using today's stamp and the current
          ' checkbox state.
          FileHelper.WriteBytes(Me.infoLocation, cipher.EncryptString(SettingsSerializer.FormatLogEntry(Me._reportCode, Me._dateStamp, AppHost.Forms.MainForm.GetOptionsForm().GetUpdateCheckBox().Checked.ToString)))
        Else
          ' A short or separator-free response is reported only when every result is.
          If Me._reportEveryResult Then
            System.Windows.Forms.MessageBox.Show(ResourceStrings.Strings(258), ResourceStrings.Strings(259), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me._messageShown = True
          End If
        End If
      End If
      ' Cleared on every path so the wait loops in Load and FormClosing end.
      Me._working = False
      'this catch is to catch some kind of errors that might occur wile trying to read the remote version file.
    Catch
      ' Any exception from the request, parsing or file writes lands here.
      If Me._reportEveryResult Then
        System.Windows.Forms.MessageBox.Show(ResourceStrings.Strings(256), ResourceStrings.Strings(257), MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Me._messageShown = True
      End If
      Me._working = False
    End Try
    'set the working state to false
    Me._working = False
  End Sub

  ''' <summary>
  ''' Opens the download page in the default browser; a failed start is ignored.
  ''' </summary>
  Private Sub sitio_web()
    On Error Resume Next
    'open the web page in the default web browser
    System.Diagnostics.Process.Start(StringLookup.GetString(1323643159) & ResourceStrings.Strings(207) & ResourceStrings.Strings(242))
  End Sub

#End Region

End Class
