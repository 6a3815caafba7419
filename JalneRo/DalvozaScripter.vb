Imports System.Text
Imports DalleTro.Windows.Forms

''' <summary>
''' Runs named server scripts through the web service proxy. Every argument string starts with
''' Mandant|UserID, and every failure reaches the caller as the literal "ERROR".
''' </summary>
Friend Class DalvozaScripter

    ' instanciates the web service
    Private WS As New DalvozaWS.Remoting
    Private MyDlg As System.Delegate

    ' will hold the name of the executing script
    Private AsyncScriptName As String

    ''' <summary>
    ''' Receives the async result: the stripped reply, or "ERROR" for a Nothing, malformed or
    ''' error-coded reply.
    ''' </summary>
    Friend Delegate Sub AsyncDelegate(ByVal Result As String)

    ' will hold a reference to the delegate
    ' to call on completion of the async execution
    Private Dlg As AsyncDelegate


    ' will hold the URL of the ws
    ' for canceling and restarting
    ' the ws
    Private sURL As String

    ' Allow to rebuild WS object
    Private bRebuild As Boolean = False

    ' Hashcode of executed dalvoza
    Friend sHashCode As String = ""

    ' when the user presses the clear button 
    ' we return "" every time we get a result after he canceled
    Private AsyncCancelled As Boolean = False

    Private htScripts As New Hashtable

    ' constructor
    Friend Sub New(ByVal URL As String)
        ' set the url for the WS
        WS.Url = URL
        ' keep a copy of the URL
        ' to be able to re-set it later
        sURL = URL
    End Sub

    ' URL property, because the it isn't a live property
    Friend Property URL() As Object
        Get
            Return sURL
        End Get
        Set(ByVal Value As Object)
            ' Both are updated so a proxy rebuilt after a communication error keeps the new
            ' address.
            WS.Url = Value
            sURL = Value
        End Set
    End Property

    ' UnderlyingWebService property, because the WS is referred to by the CommandParser
    Friend ReadOnly Property UnderlyingWebService() As DalvozaWS.Remoting
        Get
            ' After a communication error the proxy is replaced, so a reference taken from here
            ' may point to the old instance.
            Return WS
        End Get
    End Property


    ' executes a script WITHOUT logging
    ' aged, will become Private as soon as all old modules are casted
    Friend Function ExecuteScriptRaw(ByVal ScriptName As String, ByVal Arguments As String, Optional ByVal ErrorSensitive As Boolean = True) As String
        ' Without ErrorSensitive, no dialog, cursor or status change happens and the first failure
        ' returns "ERROR". The 4711 and 4713 server messages are shown either way.
        Dim tmp As String
        Dim Parts() As String
        Dim arrLines() As String

        Dim currentCursor As System.Windows.Forms.Cursor = System.Windows.Forms.Cursor.Current
        If ErrorSensitive Then System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Dim IsRunning As Boolean
        ' Each retry starts over from the connection check. The loop is left only by the final
        ' Exit Do or by a Return.
        Do
            IsRunning = True
            Dim dlgresult As System.Windows.Forms.DialogResult

            If Not ServerWatcher.ServerConnected Then
                If ErrorSensitive Then
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                    dlgresult = DialogBox.Show(ML.GetTxt("Scripter", "ConSerErr"), DialogBox.BtnCombination.RetryCancel, DalleTro.Windows.Forms.Icons.Critical, Sounds.Err, ML.GetTxt("Errors", "Caption"))
                    ' Only a Retry result repeats the call, and any other answer gives up with
                    ' "ERROR".
                    If dlgresult = DialogResult.Retry Then
                        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                        IsRunning = False
                        Continue Do
                    Else
                        If ErrorSensitive Then System.Windows.Forms.Cursor.Current = currentCursor
                        Return "ERROR"
                    End If
                Else
                    If ErrorSensitive Then System.Windows.Forms.Cursor.Current = currentCursor
                    Return "ERROR"
                End If
            End If

            Try
                ' This is set after an exception, so a fresh proxy is created with the stored URL
                ' before the next attempt.
                If bRebuild Then
                    bRebuild = False
                    WS = New DalvozaWS.Remoting
                    WS.Url = sURL
                End If

                ' blocks the thread until there's a result
                SyncLock (WS)

                    ' The lock is on the current proxy instance and serializes calls made through
                    ' it. A rebuilt proxy gets a separate lock.
                    If ErrorSensitive Then
                        pText.Text(-1) = ML.GetTxt("Scripter", "Wait")
                        pText.Icon(-1) = IconStorage.GetIcon(Icons.clock, 16)
                    End If

                    ' A Nothing reply without an exception is handled as an error further down.
                    tmp = WS.GetData(ScriptName, Arguments)

                End SyncLock
            Catch ex As Exception
                If ErrorSensitive Then pText.Text(-1) = ML.GetTxt("Errors", "Caption")
                If ErrorSensitive Then pText.Icon(3) = IconStorage.GetIcon(Icons.Critical, 16)
                bRebuild = True

                If ErrorSensitive Then
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                    dlgresult = DialogBox.Show(ML.GetTxt("Scripter", "KomErr"), DialogBox.BtnCombination.RetryCancel, DalleTro.Windows.Forms.Icons.Critical, Sounds.Err, ML.GetTxt("Errors", "Caption"))
                    If dlgresult = DialogResult.Retry Then
                        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                        IsRunning = False
                        Continue Do
                    Else
                        If ErrorSensitive Then System.Windows.Forms.Cursor.Current = currentCursor
                        Return "ERROR"
                    End If
                Else
                    If ErrorSensitive Then System.Windows.Forms.Cursor.Current = currentCursor
                    Return "ERROR"
                End If

            End Try


            ' if synchronize executed successfully, an empty string will be returned and
            ' is passed on to the delegate
            If IsRunning And tmp Is Nothing Then
                ' A Nothing reply is treated like a malformed one: an error dialog with retry,
                ' otherwise "ERROR".
                If ErrorSensitive Then pText.Text(-1) = ML.GetTxt("Errors", "Caption")
                If ErrorSensitive Then pText.Icon(3) = IconStorage.GetIcon(Icons.Critical, 16)
                If ErrorSensitive Then
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                    dlgresult = DialogBox.Show(ML.GetTxt("Scripter", "Err"), DialogBox.BtnCombination.RetryCancel, DalleTro.Windows.Forms.Icons.Critical, Sounds.Err, ML.GetTxt("Errors", "Caption"))
                    If dlgresult = DialogResult.Retry Then
                        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                        IsRunning = False
                        Continue Do
                    Else
                        If ErrorSensitive Then System.Windows.Forms.Cursor.Current = currentCursor
                        Return "ERROR"
                    End If
                Else
                    If ErrorSensitive Then System.Windows.Forms.Cursor.Current = currentCursor
                    Return "ERROR"
                End If
            End If

            ' a response from the webservice will typically start with a
            ' leading "|" key for an error within the parsing process will come like this:
            ' 4711|errorcode|<errordescription>|<whatever>
            ' abort if no leading "|" is found
            If IsRunning Then
                ' A valid reply has at least two fields. Success looks like "|SCRIPT|data", and an
                ' error like "4711|message|...".
                Parts = tmp.Split("|")
                If Parts.GetUpperBound(0) < 1 Then
                    If ErrorSensitive Then pText.Text(-1) = ML.GetTxt("Errors", "Caption")
                    If ErrorSensitive Then pText.Icon(3) = IconStorage.GetIcon(Icons.Critical, 16)
                    If ErrorSensitive Then
                        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                        dlgresult = DialogBox.Show(ML.GetTxt("Scripter", "Err"), DialogBox.BtnCombination.RetryCancel, DalleTro.Windows.Forms.Icons.Critical, Sounds.Err, ML.GetTxt("Errors", "Caption"))
                        If dlgresult = DialogResult.Retry Then
                            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                            IsRunning = False
                            Continue Do
                        Else
                            If ErrorSensitive Then System.Windows.Forms.Cursor.Current = currentCursor
                            Return "ERROR"
                        End If
                    Else
                        If ErrorSensitive Then System.Windows.Forms.Cursor.Current = currentCursor
                        Return "ERROR"
                    End If
                End If
            End If

            ' if the error code is marked as "ignorable", the client operation will continue
            ' the result will automatically be shortend by the error values
            ' and passed on to the delegate
            If IsRunning Then
                ' A non-empty first field is a server code. 4711 shows the message and always
                ' fails. 4713 shows it as a warning and carries on with the rest of the reply.
                ' Every other code offers a retry.
                If Parts(0) <> "" Then
                    If ErrorSensitive Then pText.Text(-1) = ML.GetTxt("Errors", "Caption")
                    If ErrorSensitive Then pText.Icon(3) = IconStorage.GetIcon(Icons.Critical, 16)
                    Select Case Parts(0)
                        Case "4711"
                            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                            ' A message of the form "a^b^c" is passed to ML.GetTxt as three parts,
                            ' and anything else is shown as literal text.
                            arrLines = Parts(1).Split("^")
                            If arrLines.Length = 3 Then
                                DialogBox.Show(ML.GetTxt(arrLines(0), arrLines(1), arrLines(2)), DialogBox.Styles.Err, ML.GetTxt("Scripter", "NotFound"))
                            Else
                                DialogBox.Show(Parts(1), DialogBox.Styles.Err, ML.GetTxt("Scripter", "NotFound"))
                            End If

                            If ErrorSensitive Then System.Windows.Forms.Cursor.Current = currentCursor
                            Return "ERROR"
                        Case "4713"
                            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                            arrLines = Parts(1).Split("^")
                            If arrLines.Length = 3 Then
                                DialogBox.Show(ML.GetTxt(arrLines(0), arrLines(1), arrLines(2)), DialogBox.Styles.Warning, ML.GetTxt("Scripter", "NotFound"))
                            Else
                                DialogBox.Show(Parts(1), DialogBox.Styles.Warning, ML.GetTxt("Warnings", "Caption"))
                            End If

                            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                        Case Else
                            If ErrorSensitive Then
                                Dim iDefaultButton As Integer = 0
                                ' Code 4712 makes the second button (Cancel) the default instead of the first (Retry).
                                If Parts(0) = "4712" Then iDefaultButton = 1
                                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

                                arrLines = Parts(1).Split("^")
                                If arrLines.Length = 3 Then
                                    dlgresult = DialogBox.Show(ML.GetTxt(arrLines(0), arrLines(1), arrLines(2)), DialogBox.BtnCombination.RetryCancel, DalleTro.Windows.Forms.Icons.Critical, Sounds.Err, Parts(0), iDefaultButton)
                                Else
                                    dlgresult = DialogBox.Show(Parts(1), DialogBox.BtnCombination.RetryCancel, DalleTro.Windows.Forms.Icons.Critical, Sounds.Err, Parts(0), iDefaultButton)
                                End If

                                If dlgresult = DialogResult.Retry Then
                                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                                    IsRunning = False
                                    Continue Do
                                Else
                                    If ErrorSensitive Then System.Windows.Forms.Cursor.Current = currentCursor
                                    Return "ERROR"
                                End If
                            Else
                                If ErrorSensitive Then System.Windows.Forms.Cursor.Current = currentCursor
                                Return "ERROR"
                            End If
                    End Select
                End If
            End If


            ' remove "|" and executed script from the response
            If IsRunning Then
                ' Strips the code and script name. For example, "|SCRIPT|a|b" becomes "a|b" and
                ' "|SCRIPT|" becomes "". For 4713, "4713|msg|a" becomes "a".
                Dim sSearch As String = Parts(0) & "|" & Parts(1)
                If tmp.StartsWith(sSearch) Then tmp = tmp.Substring(sSearch.Length)
                If tmp.StartsWith("|") Then
                    If tmp.Length = 1 Then
                        tmp = ""
                    Else
                        tmp = tmp.Substring(1)
                    End If
                End If

            End If

            Exit Do
        Loop

        If ErrorSensitive Then System.Windows.Forms.Cursor.Current = currentCursor

        ' This is reached only on success, including the 4713 warning case.
        If ErrorSensitive Then pText.Text(-1) = ML.GetTxt("Scripter", "Done")
        If ErrorSensitive Then pText.Icon(3) = IconStorage.GetIcon(Icons.Done, 16)


        Return tmp
    End Function

    ''' <summary>
    ''' Queued log entries go out before every script. That send never shows dialogs, so a failed
    ''' upload does not stop this call.
    ''' </summary>
    Friend Function ExecuteScriptWithLog(ByVal ScriptName As String, ByVal Arguments As String, Optional ByVal ErrorSensitive As Boolean = True) As String
        ' Send log entries
        Logger.SendLogEntries()

        ' Datenpaket an die aufrufende Funktion zurückliefern
        Return ExecuteScriptRaw(ScriptName, Arguments, ErrorSensitive)
    End Function

    Friend Function ExecuteScript(ByVal ScriptName As String, Optional ByVal ErrorSensitive As Boolean = True) As String
        ' Format(Nothing) sends only "Mandant|UserID" with no trailing separator.
        Return ExecuteScriptWithLog(ScriptName, Format(CType(Nothing, String)), ErrorSensitive)
    End Function

    Friend Function ExecuteScript(ByVal ScriptName As String, ByVal Argument As String, Optional ByVal ErrorSensitive As Boolean = True) As String
        Return ExecuteScriptWithLog(ScriptName, Format(Argument), ErrorSensitive)
    End Function

    ''' <summary>
    ''' With the default "|", each element becomes its own field, so {"a","b"} gives
    ''' "Mandant|UserID|a|b".
    ''' </summary>
    Friend Function ExecuteScript(ByVal ScriptName As String, ByVal Arguments() As String, Optional ByVal ArgumentInSeparator As String = "|", Optional ByVal ErrorSensitive As Boolean = True) As String
        Return ExecuteScriptWithLog(ScriptName, Format(Arguments, ArgumentInSeparator), ErrorSensitive)
    End Function

    ''' <summary>
    ''' Each String() in the list becomes one field joined with "^", so {"a","b"},{"c"} gives
    ''' "Mandant|UserID|a^b|c".
    ''' </summary>
    Friend Function ExecuteScript(ByVal ScriptName As String, ByVal Arguments As ArrayList, Optional ByVal ArgumentInSeparator As String = "^", Optional ByVal ErrorSensitive As Boolean = True) As String
        Return ExecuteScriptWithLog(ScriptName, Format(Arguments, ArgumentInSeparator), ErrorSensitive)
    End Function

    ' the method which gets called when result has been silently passed on
    Private Sub SomeProc(ByVal SomeACallBack As IAsyncResult)
        ' get the result
        Dim tmp As String = WS.EndExecuteScript(SomeACallBack)

        ' a webservice timeout will not cause an exception but return null
        ' so, if result is null an error must have occured
        If tmp Is Nothing Then
            ' pass on an error to calling module
            tmp = "ERROR"
            ' Once CancelAsnycExecution has run, results are dropped and Dlg is never called.
            If Not AsyncCancelled Then Dlg.Invoke(tmp)
            Return
        End If

        ' split up result for success evaluation
        Dim Parts() As String = tmp.Split("|")
        ' if Count of Parts < 2 then the response is either
        ' empty or not in the format it should be
        If Parts.GetUpperBound(0) < 1 Then
            ' return error message
            tmp = "ERROR"
            If Not AsyncCancelled Then Dlg.Invoke(tmp)
            Return
        End If

        ' if the response starts with an error code,
        ' an error is passed on and no further processing of the response is done
        If Parts(0) <> "" Then
            ' return error message
            tmp = "ERROR"
            ' pass on to the delegate...
            If Not AsyncCancelled Then Dlg.Invoke(tmp)
            Return
        End If

        ' remove executed script from the response
        Dim sSearch As String = Parts(0) & "|" & Parts(1)
        ' Unlike ExecuteScriptRaw, Replace removes every occurrence of the code and script name,
        ' not only the leading one.
        tmp = tmp.Replace(sSearch, "")
        If tmp.StartsWith("|") Then
            If tmp.Length = 1 Then
                tmp = ""
            Else
                tmp = tmp.Substring(1)
            End If
        End If


        ' pass on to the delegate...
        If Not AsyncCancelled Then Dlg.Invoke(tmp)
    End Sub

    ' returns false if query has already been cancelled
    Friend Function CancelAsnycExecution() As Boolean
        ' AsyncCancelled is only ever set to True here. After the first call this returns False,
        ' and all later async results are dropped.
        Dim result As Boolean = Not AsyncCancelled

        AsyncCancelled = True

        Return result
    End Function

    Private Function Format(ByVal Arguments As String) As String
        Dim sbArguments As New StringBuilder
        With sbArguments
            .Remove(0, sbArguments.Length)
            .Append(Mandant)
            .Append("|")
            .Append(UserID)

            ' Nothing omits the trailing "|", but an empty string still adds one, giving
            ' "Mandant|UserID|".
            If Not Arguments Is Nothing Then
                .Append("|")
                .Append(Arguments)
            End If
        End With
        Return sbArguments.ToString
    End Function

    Private Function Format(ByVal Arguments() As String, ByVal ArgumentInSeparator As String) As String
        ' formats the given arguments into a string to be sent by the parser
        ' ends concultaion with ArgumentInSeparator
        Dim sbArguments As New StringBuilder
        With sbArguments
            .Remove(0, sbArguments.Length)
            .Append(Mandant)
            .Append("|")
            .Append(UserID)

            If Not Arguments Is Nothing Then
                .Append("|")
                Dim first As Boolean = True
                For Each argument As String In Arguments
                    ' The separator goes only between elements, so an empty array leaves a
                    ' trailing "|".
                    If Not first Then .Append(ArgumentInSeparator)
                    .Append(argument)
                    first = False
                Next
            End If
        End With
        Return sbArguments.ToString
    End Function

    Private Function Format(ByVal Arguments As ArrayList, ByVal ArgumentInSeparator As String) As String
        ' formats the given arguments into a string to be sent by the parser
        ' ends concultaion with ArgumentInSeparator
        Dim sbArguments As New StringBuilder
        With sbArguments
            .Remove(0, sbArguments.Length)
            .Append(Mandant)
            .Append("|")
            .Append(UserID)

            If Not Arguments Is Nothing Then
                ' An empty list adds nothing, and Nothing entries are skipped without adding a
                ' field.
                If Arguments.Count > 0 Then
                    For Each argument() As String In Arguments
                        If Not argument Is Nothing Then
                            .Append("|")
                            Dim first As Boolean = True
                            For Each a As String In argument
                                If Not first Then .Append(ArgumentInSeparator)
                                .Append(a)
                                first = False
                            Next
                        End If
                    Next
                End If
            End If
        End With
        Return sbArguments.ToString
    End Function

End Class
