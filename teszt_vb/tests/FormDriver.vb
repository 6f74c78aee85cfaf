''' <summary>
''' Drives the real Form1 as a user does: brings a control's tab to the front, clicks buttons, and
''' answers the modal dialogs that a click opens.
''' </summary>
Public Module FormDriver

    Public Const SignKey As String = "a1-b2c3-d4e5-f6a7-b8c9d0e1f2a3"

    ''' <summary>
    ''' Settings that point the program at the stand-in started by test.sh (EVAT_SERVER).
    ''' </summary>
    Public Function StandInSettings() As AppSettings
        Return New AppSettings With {.tesztUsed = True, .t_server = Environment.GetEnvironmentVariable("EVAT_SERVER"), .t_login = "tesztfelhasznalo",
                                     .t_password = "Teszt-Jelszo-1", .t_signKey = SignKey, .t_taxNumber = "12345678",
                                     .testXSDpath = Path.Combine(Path.GetDirectoryName(GetType(Utils).Assembly.Location), "xsd", "earData.xsd")}
    End Function

    Private uiControl As Control
    Private uiFailure As Exception

    ''' <summary>
    ''' All windows of all tests live on one UI thread with its own message loop, as in the program.
    ''' </summary>
    Private Sub StartUiThread()
        If uiControl IsNot Nothing Then Return
        Dim ready As New Threading.ManualResetEventSlim()
        Dim thread As New Threading.Thread(
            Sub()
                AddHandler Application.ThreadException, Sub(sender, e) uiFailure = e.Exception
                uiControl = New Control()
                uiControl.CreateControl()
                ready.Set()
                Application.Run()
            End Sub)
        thread.IsBackground = True
        thread.SetApartmentState(Threading.ApartmentState.STA)
        thread.Start()
        ready.Wait()
    End Sub

    ''' <summary>
    ''' Saves the settings as the program's OnlineSzamla.config, shows a new Form1 and runs the test
    ''' body with it on the UI thread.
    ''' </summary>
    Public Sub WithForm(settings As AppSettings, body As Action(Of Form))
        StartUiThread()
        uiFailure = Nothing
        uiControl.Invoke(Sub()
                             Try
                                 settings.Save()
                                 Using form As New teszt_vb.Form1
                                     form.Show()
                                     body(form)
                                 End Using
                             Catch ex As Exception
                                 uiFailure = ex
                             End Try
                         End Sub)
        If uiFailure IsNot Nothing Then Throw New Exception(uiFailure.ToString(), uiFailure)
    End Sub

    Public Function Find(Of T As Control)(form As Form, name As String) As T
        Return DirectCast(form.Controls.Find(name, True).Single(), T)
    End Function

    Public Function Text(form As Form, name As String) As String
        Return Find(Of Control)(form, name).Text
    End Function

    ''' <summary>
    ''' Brings the tab pages that hold the control to the front, as a user does before using it.
    ''' </summary>
    Public Sub Show(control As Control)
        Dim parent As Control = control
        While parent IsNot Nothing
            If TypeOf parent Is TabPage Then DirectCast(parent.Parent, TabControl).SelectedTab = DirectCast(parent, TabPage)
            parent = parent.Parent
        End While
        Application.DoEvents()
    End Sub

    Public Sub Click(form As Form, name As String)
        Dim button = Find(Of Button)(form, name)
        Show(button)
        button.PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Clicks the button and answers the modal dialogs it opens, in order: each answer gets the first
    ''' open form (other than the main one) whose type name contains its key, and must close it.
    ''' </summary>
    Public Sub ClickAndAnswer(form As Form, name As String, ParamArray answers As KeyValuePair(Of String, Action(Of Form))())
        Dim pending As New Queue(Of KeyValuePair(Of String, Action(Of Form)))(answers)
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick,
            Sub()
                If pending.Count = 0 Then Return
                Dim dialog = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f IsNot form AndAlso f.Visible AndAlso f.GetType().Name.Contains(pending.Peek().Key))
                If dialog IsNot Nothing Then pending.Dequeue().Value.Invoke(dialog)
            End Sub
        timer.Start()
        Try
            Click(form, name)
        Finally
            timer.Dispose()
        End Try
        Assert.Empty(pending)
    End Sub

    Public Function Answer(dialogType As String, action As Action(Of Form)) As KeyValuePair(Of String, Action(Of Form))
        Return New KeyValuePair(Of String, Action(Of Form))(dialogType, action)
    End Function

    ''' <summary>
    ''' Answers an open-file dialog with the given file, as if typed into its file name box.
    ''' </summary>
    Public Function ChooseFile(file As String) As KeyValuePair(Of String, Action(Of Form))
        Return Answer("DialogForm", Sub(dialog)
                                        dialog.Controls.OfType(Of ComboBox)().Single(Function(c) c.Text = "").Text = file
                                        dialog.Controls.OfType(Of Button)().Single(Function(b) b.Text = "Open").PerformClick()
                                    End Sub)
    End Function

    ''' <summary>
    ''' Closes a message box, keeping its text.
    ''' </summary>
    Public Function CloseMessage(messages As List(Of String)) As KeyValuePair(Of String, Action(Of Form))
        Return Answer("MessageBoxForm", Sub(dialog)
                                            messages.Add(CStr(dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dialog)))
                                            dialog.Close()
                                        End Sub)
    End Function

    ''' <summary>
    ''' Closes a frmFileViewer, keeping the text it showed.
    ''' </summary>
    Public Function CloseViewer(shown As List(Of String)) As KeyValuePair(Of String, Action(Of Form))
        Return Answer("frmFileViewer", Sub(dialog)
                                           shown.Add(dialog.Controls.Find("RichTextBox1", True).Single().Text)
                                           dialog.Close()
                                       End Sub)
    End Function

    ''' <summary>
    ''' A declaration file written by the library's own classes, in a folder of its own.
    ''' </summary>
    Public Function DeclarationFile() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim file As String = Path.Combine(folder, "bevallas.xml")
        IO.File.WriteAllText(file, TestDeclaration.Xml())
        Return file
    End Function

    ''' <summary>
    ''' Announces, uploads and finalizes the declaration file through Form1's buttons.
    ''' </summary>
    Public Sub UploadDeclaration(form As Form, file As String)
        Find(Of TextBox)(form, "xmlFileTextBox").Text = file
        Click(form, "manageDeclarationUploadButton")
        Click(form, "manageDeclarationPartitionButton")
        Click(form, "manageDeclarationFinalizeButton")
        Assert.NotEmpty(Text(form, "declarationProcessingIdTextBox"))
    End Sub
End Module
