Imports System.Configuration
Imports System.IO

''' <summary>
''' The tabs of the window, each test from an empty database, driven as a user drives them.
''' </summary>
Public Class TabTests
    Implements IDisposable
    ''' <summary>
    ''' xUnit builds a new instance of this class for each test, so each test drives its own window.
    ''' </summary>
    Private ReadOnly form As New Frm_main()
    ''' <summary>
    ''' Reads and writes the database file that the window uses. Rows seeded through it show up in
    ''' the window's lists, as the generate test checks.
    ''' </summary>
    Private ReadOnly dp As New DataOperations("Viking.accdb")

    Public Sub New()
        ' Each test starts from an empty database. File.Delete does nothing when the file is
        ' already gone, and OleDbConnection rebuilds the file from the .sql schema of the same
        ' name the first time it connects.
        File.Delete(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Viking.accdb"))
        ' Showing the window creates its controls, so clicks and list selections act as they would
        ' for a user.
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closes this test's window before the next test's constructor opens another.
        form.Dispose()
    End Sub

    ''' <summary>
    ''' Seeds two customers and one template directly, without the form. The template holds the
    ''' salutation, name and purchase blocks that generating fills in.
    ''' </summary>
    Private Sub AddCustomersAndTemplate()
        dp.Exec_sql(New Customer("Bob", "Mr.", "1 High St", "bob@mail.example", "a kettle").Add())
        dp.Exec_sql(New Customer("Ann", "Miss.", "2 Low Rd", "ann@mail.example", "a teapot").Add())
        dp.Exec_sql(New Template("thanks", "Dear <%sal%> <%name%>, thank you for <%pur%>.").Add())
    End Sub

    ''' <summary>
    ''' Reloads the generate tab's lists and selects both customers, at indexes 0 and 1 in insertion
    ''' order. It then makes a letter for each, and the boxes shown are discarded.
    ''' </summary>
    Private Sub GenerateBothLetters()
        AddCustomersAndTemplate()
        form.tc_main.SelectedTab = form.Tp_gen
        Click(form.btn_gen_reflush)
        form.Lb_gen_cus.SetSelected(0, True)
        form.Lb_gen_cus.SetSelected(1, True)
        Click(form.Btn_Gen)
    End Sub

    ''' <summary>
    ''' Runs the action beside the mail server that the README starts, at the host and port of the
    ''' settings in stubs/App.config, and gives back what the server printed. Mono reads no config
    ''' file for the settings of an assembly that a test host loads, so they are copied in here.
    ''' </summary>
    Private Function MailServerOutput(action As Action) As String
        ' Reads the applicationSettings section directly and writes each value into the settings
        ' object. Each value's XML text is converted to the type of its property, so the port text
        ' becomes the port's numeric type.
        Dim section = CType(ConfigurationManager.GetSection("applicationSettings/Viking.My.MySettings"), ClientSettingsSection)
        Dim settings = Global.Viking.My.MySettings.Default
        For Each setting As SettingElement In section.Settings
            settings(setting.Name) = Convert.ChangeType(setting.Value.ValueXml.InnerText, settings.Properties(setting.Name).PropertyType)
        Next
        Dim host = settings.SmtpHost, port = settings.SmtpPort
        ' Runs aiosmtpd with -n (no setuid) and -l (listen address), and Python's -u keeps the
        ' output unbuffered so each printed message reaches the redirected stdout.
        Dim start As New ProcessStartInfo("/usr/bin/python3", $"-u -m aiosmtpd -n -l {host}:{port}") With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        Using server = Process.Start(start)
            ' Tries to connect up to 100 times, 100 ms apart (about ten seconds), so the action
            ' starts only once the server is listening. If it never connects, the action runs
            ' anyway.
            For tries = 1 To 100
                Try
                    Using New Net.Sockets.TcpClient(host, port)
                    End Using
                    Exit For
                Catch ex As Net.Sockets.SocketException
                    Threading.Thread.Sleep(100)
                End Try
            Next
            Try
                action()
            Finally
                ' Killing the server in Finally stops it even when the action throws. The exited
                ' process lets ReadToEnd below return.
                server.Kill()
            End Try
            Return server.StandardOutput.ReadToEnd()
        End Using
    End Function

    <Fact>
    Public Sub CustomersAreAddedOnceWithTheirSalutation()
        ' An empty form is refused before anything is stored.
        Assert.Equal({"Info Missing."}, Click(form.btn_cus_add))
        form.txt_cus_name.Text = "Bob"
        form.txt_cus_addr.Text = "1 High St"
        form.txt_cus_mail.Text = "bob@mail.example"
        form.txt_cus_pur.Text = "a kettle"
        ' With no radio button changed, the customer is stored with Mr. Checking the female button
        ' below gives Miss.
        Assert.Equal({"Add successfully."}, Click(form.btn_cus_add))
        form.rb_cus_female.Checked = True
        form.txt_cus_name.Text = "Ann"
        Assert.Equal({"Add successfully."}, Click(form.btn_cus_add))
        ' Pressing again with unchanged fields is refused as existing, so only two rows remain.
        Assert.Equal({"Exsiting."}, Click(form.btn_cus_add))

        Dim rows = dp.Exec_sql(New Customer().GetAll()).Rows.Cast(Of DataRow)()
        ' The second customer keeps the first one's purchase, because only the name and salutation
        ' were changed.
        Assert.Equal({"Bob Mr. a kettle", "Ann Miss. a kettle"}, rows.Select(Function(r) $"{r("name")} {r("sal")} {r("pur")}"))
    End Sub

    <Fact>
    Public Sub TemplatesAreAddedOnceAndNeedTheirBlocks()
        ' The editor's starting text passes the check (see StartTests), so setting a name is
        ' enough for a valid add.
        form.tc_main.SelectedTab = form.Tp_temp
        form.txt_temp_name.Text = "start"
        Assert.Equal({"Add successfully."}, Click(form.btn_temp_add))
        Assert.Equal({"Exsiting."}, Click(form.btn_temp_add))
        form.txt_temp_name.Text = "no salutation"
        form.rtb_temp.Text = "Dear <%name%>, thank you for <%pur%>."
        ' A text without the salutation block is refused as a format error.
        Assert.Equal({"Format error."}, Click(form.btn_temp_add))
        ' The text is still the failing one, yet the box reports missing info, so the empty-name
        ' check comes before the format check.
        form.txt_temp_name.Text = ""
        Assert.Equal({"Info Missing."}, Click(form.btn_temp_add))

        Assert.Equal({"start"}, dp.Exec_sql(New Template().GetAll()).Rows.Cast(Of DataRow)().Select(Function(r) r("tempname")))
    End Sub

    <Fact>
    Public Sub GenerateMakesOneFilledLetterForEachChosenCustomer()
        AddCustomersAndTemplate()
        form.tc_main.SelectedTab = form.Tp_gen
        Click(form.btn_gen_reflush)
        ' Both lists fill in insertion order, and the template box shows the template's raw text,
        ' blocks included.
        Assert.Equal({"Bob", "Ann"}, form.Lb_gen_cus.Items.Cast(Of String)())
        Assert.Equal({"thanks"}, form.Cb_gen_temp.Items.Cast(Of String)())
        Assert.Equal("Dear <%sal%> <%name%>, thank you for <%pur%>.", form.Rtb_gen_temp.Text)
        form.Lb_gen_cus.SetSelected(1, True)
        Assert.Equal({"Miss.Ann's letter is generated."}, Click(form.Btn_Gen))
        ' A second press for the same customer stores nothing new and reports the letter as
        ' existing.
        Assert.Equal({"Miss.Ann's letter is exsited."}, Click(form.Btn_Gen))

        Dim letters = dp.Exec_sql(New Letter().GetAll()).Rows.Cast(Of DataRow)()
        ' Each block is replaced by that customer's value, and the status starts as False, meaning
        ' unsent.
        Assert.Equal({"Ann 2 Low Rd Dear Miss. Ann, thank you for a teapot. False"}, letters.Select(Function(r) $"{r("name")} {r("addr")} {r("content")} {r("status")}"))
    End Sub

    <Fact>
    Public Sub ViewAndMonitorListEveryLetter()
        GenerateBothLetters()
        form.tc_main.SelectedTab = form.Tp_view
        Click(form.Btn_vl_rl)
        ' Each entry joins the name and the mail with a slash. Choosing index 1 shows that
        ' letter's filled text.
        Assert.Equal({"Bob/bob@mail.example", "Ann/ann@mail.example"}, form.Cb_vl_ltt.Items.Cast(Of String)())
        form.Cb_vl_ltt.SelectedIndex = 1
        Assert.Equal("Dear Miss. Ann, thank you for a teapot.", form.Rtb_vl_ltt.Text)
        form.tc_main.SelectedTab = form.Tp_monit
        Click(form.Btn_ml_reflush)
        ' Monitor entries add the sent status to the same name and mail text.
        Assert.Equal({"Bob/bob@mail.example| Sent Status :False", "Ann/ann@mail.example| Sent Status :False"}, form.lb_ml_ltt.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub SmtpMailsTheChosenLettersToTheirCustomersAndMarksThemSent()
        GenerateBothLetters()
        form.tc_main.SelectedTab = form.Tp_send
        Click(form.Btn_sl_reflush)
        Assert.Equal({"Bob/bob@mail.example", "Ann/ann@mail.example"}, form.Lb_sl_ltt.Items.Cast(Of String)())
        form.Lb_sl_ltt.SetSelected(1, True)
        Dim boxes As List(Of String) = Nothing
        Dim output = MailServerOutput(Sub() boxes = Click(form.Btn_sl_send))
        ' One box appears for each mail, and each box text ends in a newline. The pattern expects
        ' the messages in order: a To header, further headers, a blank line, then the filled body.
        Assert.Equal({"I have smtp a letter to bob@mail.example!" & vbNewLine, "I have smtp a letter to ann@mail.example!" & vbNewLine}, boxes)
        Assert.Matches("To: bob@mail.example\n(.+\n)*\nDear Mr. Bob, thank you for a kettle.\n[\s\S]*" &
                       "To: ann@mail.example\n(.+\n)*\nDear Miss. Ann, thank you for a teapot.\n", output)

        Click(form.Btn_sl_reflush)
        ' The send list holds only unsent letters, so it is empty now, while the monitor shows
        ' both letters as sent.
        Assert.Empty(form.Lb_sl_ltt.Items)
        form.tc_main.SelectedTab = form.Tp_monit
        Click(form.Btn_ml_reflush)
        Assert.Equal({"Bob/bob@mail.example| Sent Status :True", "Ann/ann@mail.example| Sent Status :True"}, form.lb_ml_ltt.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub SmtpWithSslAsByDefaultShowsTheErrorOfAServerWithoutTlsAndKeepsTheLetterUnsent()
        GenerateBothLetters()
        form.tc_main.SelectedTab = form.Tp_send
        Click(form.Btn_sl_reflush)
        Dim boxes As List(Of String) = Nothing
        Dim output = MailServerOutput(Sub()
                                          ' SSL is set inside the action, after the settings copy
                                          ' in MailServerOutput, so that copy cannot overwrite it.
                                          Global.Viking.My.MySettings.Default("SmtpEnableSsl") = True
                                          boxes = Click(form.Btn_sl_send)
                                      End Sub)
        ' The server offers no TLS, so one box shows the error, no body reaches the server, and
        ' both letters stay unsent.
        Assert.Equal({"Server does not support secure connections."}, boxes)
        Assert.DoesNotContain("Dear", output)

        Click(form.Btn_sl_reflush)
        Assert.Equal({"Bob/bob@mail.example", "Ann/ann@mail.example"}, form.Lb_sl_ltt.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub PostSendsTheChosenLetterToNameAndAddress()
        GenerateBothLetters()
        form.tc_main.SelectedTab = form.Tp_send
        Click(form.Btn_sl_reflush)
        form.Rb_sl_ps.Checked = True
        ' Post mode addresses the letter by name and street instead of mail. Only the first letter
        ' is sent, so the second stays in the unsent list.
        Assert.Equal({"I have post a letter to Bob;1 High St!" & vbNewLine}, Click(form.Btn_sl_send))

        Click(form.Btn_sl_reflush)
        Assert.Equal({"Ann/ann@mail.example"}, form.Lb_sl_ltt.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub FailingSqlShowsItsErrorAndGivesNoTable()
        ' The table starts non-null, so Assert.Null shows that Exec_sql returned Nothing rather
        ' than throwing.
        Dim table As DataTable = New DataTable()
        ' The error is shown in exactly one message box, which Closing captures and closes.
        Assert.Single(Closing(Sub() table = dp.Exec_sql("select * from nothere;")))
        Assert.Null(table)
    End Sub
End Class
