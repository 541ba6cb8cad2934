''' <summary>
''' Runs a letter-merge workflow across the form's tabs, with every handler opening its own
''' DataOperations on Viking.accdb and passing it the query values built by Customer, Template or
''' Letter objects. Customers and templates are saved from input boxes. The refresh handlers load
''' customers, templates and letters into form-level DataTables, filling each list or combo in the
''' same row order as its table, so a selected index is also a row index. Generate, send and the
''' view selectors read those cached tables, so the matching refresh has to run first. Sending
''' builds letters again from cached rows and marks each one sent after it is delivered.
''' </summary>
Public Class Frm_main
    Private Sub Frm_main_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
    End Sub

    ''' <summary>
    ''' The gender radio buttons fill the salutation box, and the add handler then stores that box's
    ''' text with the customer.
    ''' </summary>
    Private Sub Rb_cus_male_CheckedChanged(sender As Object, e As EventArgs) Handles rb_cus_male.CheckedChanged
        txt_cus_sal.Text = "Mr."
    End Sub

    Private Sub Rb_cus_female_CheckedChanged(sender As Object, e As EventArgs) Handles rb_cus_female.CheckedChanged
        txt_cus_sal.Text = "Miss."
    End Sub

    Private Sub Btn_cus_add_Click(sender As Object, e As EventArgs) Handles btn_cus_add.Click
        Dim dp As New DataOperations("Viking.accdb")
        ' The salutation box is not part of this check, so a customer can be saved with whatever
        ' text that box holds.
        If txt_cus_addr.TextLength = 0 Or txt_cus_mail.TextLength = 0 Or txt_cus_name.TextLength = 0 Or txt_cus_pur.TextLength = 0 Then
            MessageBox.Show("Info Missing.")
        Else
            Dim customer As New Customer(txt_cus_name.Text, txt_cus_sal.Text, txt_cus_addr.Text, txt_cus_mail.Text, txt_cus_pur.Text)
            ' Any row in the existence result counts as a match, so the insert is skipped.
            If dp.Exec_sql(customer.IsExsiting).Rows.Count > 0 Then
                MessageBox.Show("Exsiting.")
            Else
                dp.Exec_sql(customer.Add())
                MessageBox.Show("Add successfully.")
            End If
        End If
    End Sub

    Private Sub Frm_main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    ''' <summary>
    ''' The checks run in order (empty fields, then an existing template, then template.Check), and
    ''' each failure shows a message and returns before anything is written.
    ''' </summary>
    Private Sub Btn_temp_add_Click(sender As Object, e As EventArgs) Handles btn_temp_add.Click
        Dim dp As New DataOperations("Viking.accdb")
        If (txt_temp_name.TextLength = 0 Or rtb_temp.TextLength = 0) Then
            MessageBox.Show("Info Missing.")
            Return
        End If
        Dim template As New Template(txt_temp_name.Text, rtb_temp.Text)
        If dp.Exec_sql(template.IsExsiting).Rows.Count > 0 Then
            MessageBox.Show("Exsiting.")
            Return
        End If
        ' Only templates that Check accepts are inserted, and others get the format message.
        If (template.Check) Then
            dp.Exec_sql(template.Add)
            MessageBox.Show("Add successfully.")
        Else
            MessageBox.Show("Format error.")
        End If

    End Sub

    Private Sub Btn_Gen_Click(sender As Object, e As EventArgs) Handles Btn_Gen.Click

        ' This needs at least one chosen customer and a chosen template, and both cached tables
        ' must have rows, which the refresh handler supplies.
        If Lb_gen_cus.SelectedItems.Count > 0 And Cb_gen_temp.SelectedIndex > -1 And dt_g_temp.Rows.Count > 0 And dt_g_cus.Rows.Count > 0 Then
            Dim dp As New DataOperations("Viking.accdb")
            ' The template comes from the cached row at the combo's index, which works because the
            ' refresh filled the combo in table order.
            Dim template As New Template(dt_g_temp.Rows(Cb_gen_temp.SelectedIndex)("tempname").ToString(), dt_g_temp.Rows(Cb_gen_temp.SelectedIndex)("content").ToString())
            Dim i As Integer
            Dim customer As Customer
            Dim letter As Letter
            ' SelectedIndices(i) maps the i-th chosen item to its table row, so choosing the first
            ' and third names reads rows 0 and 2.
            For i = 0 To Lb_gen_cus.SelectedItems.Count - 1
                customer = New Customer(dt_g_cus.Rows(Lb_gen_cus.SelectedIndices(i))("name").ToString(), dt_g_cus.Rows(Lb_gen_cus.SelectedIndices(i))("sal").ToString(), dt_g_cus.Rows(Lb_gen_cus.SelectedIndices(i))("addr").ToString(), dt_g_cus.Rows(Lb_gen_cus.SelectedIndices(i))("mail").ToString(), dt_g_cus.Rows(Lb_gen_cus.SelectedIndices(i))("pur").ToString())
                letter = New Letter(customer, template)

                ' A letter is generated and stored only when no matching letter exists, so running
                ' generate again on the same selection adds nothing new and only reports each
                ' customer as existing.
                If dp.Exec_sql(letter.IsExsiting).Rows.Count = 0 Then
                    letter.Generate()
                    dp.Exec_sql(letter.Add)
                    MessageBox.Show(customer.Sal & customer.Name & "'s letter is generated.")
                Else
                    MessageBox.Show(customer.Sal & customer.Name & "'s letter is exsited.")
                End If

            Next
        End If

    End Sub

    Private Sub Tp_gen_Click(sender As Object, e As EventArgs) Handles Tp_gen.Click
    End Sub

    Private Sub Tp_gen_GotFocus(sender As Object, e As EventArgs) Handles Tp_gen.GotFocus
    End Sub

    ''' <summary>
    ''' Each table is replaced only when its query returns rows, so an empty result clears the list
    ''' but leaves the earlier cached table in place.
    ''' </summary>
    Private Sub Btn_gen_reflush_Click(sender As Object, e As EventArgs) Handles btn_gen_reflush.Click
        Dim dp As New DataOperations("Viking.accdb")
        Dim customer As New Customer()
        Dim dt As DataTable
        Lb_gen_cus.Items.Clear()
        dt = dp.Exec_sql(customer.GetAll())
        If (dt.Rows.Count > 0) Then
            Dim i As Integer
            For i = 0 To dt.Rows.Count - 1
                Lb_gen_cus.Items.Add(dt.Rows(i)("name").ToString())
            Next
            dt_g_cus = dt
        End If

        Dim template As New Template()
        Cb_gen_temp.Items.Clear()
        dt = dp.Exec_sql(template.GetAll())
        If (dt.Rows.Count > 0) Then
            Dim i As Integer
            For i = 0 To dt.Rows.Count - 1
                Cb_gen_temp.Items.Add(dt.Rows(i)("tempname").ToString())
            Next
            ' The table is assigned before the combo index is set, because setting the index
            ' raises SelectedIndexChanged, whose handler reads this table.
            dt_g_temp = dt
            Cb_gen_temp.SelectedIndex = 0
            Rtb_gen_temp.Text = dt.Rows(0)("content").ToString()
        End If
        ' Generation is enabled even when nothing was loaded, and the guard in the generate
        ' handler stops it from running on empty data.
        Btn_Gen.Enabled = True
    End Sub

    Private Sub Cb_gen_temp_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Cb_gen_temp.SelectedIndexChanged
        If (Cb_gen_temp.Items.Count > 0 And Cb_gen_temp.SelectedIndex > -1 And dt_g_temp.Rows.Count > 0) Then
            ' The combo index is used directly as the row index into the cached template table.
            Rtb_gen_temp.Text = dt_g_temp.Rows(Cb_gen_temp.SelectedIndex)("content").ToString
        End If
    End Sub

    Private Sub Cb_gen_temp_Click(sender As Object, e As EventArgs) Handles Cb_gen_temp.Click
    End Sub

    Private Sub Rtb_gen_temp_TextChanged(sender As Object, e As EventArgs) Handles Rtb_gen_temp.TextChanged

    End Sub

    Private Sub Btn_vl_rl_Click(sender As Object, e As EventArgs) Handles Btn_vl_rl.Click
        Dim dp As New DataOperations("Viking.accdb")
        Dim letter As New Letter()
        Dim dt As DataTable
        Cb_vl_ltt.Items.Clear()
        Rtb_vl_ltt.Text = ""
        dt = dp.Exec_sql(letter.GetAll())
        If (dt.Rows.Count > 0) Then
            Dim i As Integer
            For i = 0 To dt.Rows.Count - 1
                ' Each entry is labelled as name, a slash, then the mail value, in the same order
                ' as the rows of the table.
                Cb_vl_ltt.Items.Add(dt.Rows(i)("name").ToString() & "/" & dt.Rows(i)("mail").ToString())
            Next
            Cb_vl_ltt.SelectedIndex = 0
            ' The content is set directly because dt_g_letter is assigned only after the index
            ' change above, so the change handler reads the table from before the refresh.
            Rtb_vl_ltt.Text = dt.Rows(0)("content").ToString()
            dt_g_letter = dt
        End If
    End Sub

    Private Sub Cb_vl_ltt_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Cb_vl_ltt.SelectedIndexChanged
        If (Cb_vl_ltt.Items.Count > 0 And Cb_vl_ltt.SelectedIndex > -1 And dt_g_letter.Rows.Count > 0) Then
            Rtb_vl_ltt.Text = dt_g_letter.Rows(Cb_vl_ltt.SelectedIndex)("content").ToString()
        End If
    End Sub

    Private Sub Btn_sl_reflush_Click(sender As Object, e As EventArgs) Handles Btn_sl_reflush.Click
        Dim dp As New DataOperations("Viking.accdb")
        Dim letter As New Letter()
        Dim dt As DataTable
        Lb_sl_ltt.Items.Clear()
        ' Only unsent letters are listed, and sending stays disabled until this returns at least
        ' one row.
        dt = dp.Exec_sql(letter.GetAllUnsent())
        If (dt.Rows.Count > 0) Then
            Dim i As Integer
            For i = 0 To dt.Rows.Count - 1
                Lb_sl_ltt.Items.Add(dt.Rows(i)("name").ToString() & "/" & dt.Rows(i)("mail").ToString())
            Next
            Lb_sl_ltt.SelectedIndex = 0
            Rtb_vl_ltt.Text = dt.Rows(0)("content").ToString()
            dt_g_letter_unsent = dt
            Btn_sl_send.Enabled = True
        End If
    End Sub

    Private Sub Lb_sl_ltt_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Lb_sl_ltt.SelectedIndexChanged
    End Sub

    Private Sub Btn_sl_send_Click(sender As Object, e As EventArgs) Handles Btn_sl_send.Click
        If (Lb_sl_ltt.SelectedItems.Count > 0 And (dt_g_letter_unsent.Rows.Count > 0)) Then
            Dim i As Integer
            Dim dp As New DataOperations("Viking.accdb")
            Dim customer As Customer
            Dim letter As Letter
            Dim cm As IMailing
            Dim tc As TemplateComponent
            For i = 0 To Lb_sl_ltt.SelectedItems.Count - 1
                ' The customer is rebuilt from name, address and mail only, and the letter is
                ' rebuilt from its stored content rather than generated again.
                customer = New Customer(dt_g_letter_unsent.Rows(Lb_sl_ltt.SelectedIndices(i))("name").ToString(), dt_g_letter_unsent.Rows(Lb_sl_ltt.SelectedIndices(i))("addr").ToString(), dt_g_letter_unsent.Rows(Lb_sl_ltt.SelectedIndices(i))("mail").ToString())
                letter = New Letter(customer, dt_g_letter_unsent.Rows(Lb_sl_ltt.SelectedIndices(i))("content").ToString())
                ' With the postal option checked, the letter goes through PostalSystem with a
                ' Constant component, and otherwise it goes through SMTP with a Field component.
                If Rb_sl_ps.Checked Then
                    cm = New PostalSystem()
                    tc = New Constant(customer)
                Else
                    cm = New SMTP()
                    tc = New Field(customer)
                End If
                Try
                    letter.Send(cm, tc)
                    ' The status is updated only when Send returns normally. A thrown exception is
                    ' shown and the loop moves on to the next selected letter.
                    dp.Exec_sql(letter.UpdateStatus(True))
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Next
            ' The button is turned off after one pass because the cached unsent table still holds
            ' these letters, so a refresh must reload it before another send.
            Btn_sl_send.Enabled = False
        End If
    End Sub

    Private Sub Btn_ml_reflush_Click(sender As Object, e As EventArgs) Handles Btn_ml_reflush.Click
        Dim dp As New DataOperations("Viking.accdb")
        Dim letter As New Letter()
        Dim dt As DataTable
        lb_ml_ltt.Items.Clear()
        dt = dp.Exec_sql(letter.GetAll())
        If (dt.Rows.Count > 0) Then
            Dim i As Integer
            For i = 0 To dt.Rows.Count - 1
                ' Unlike the view tab, each label also shows the letter's status column after the
                ' name and mail.
                lb_ml_ltt.Items.Add(dt.Rows(i)("name").ToString() & "/" & dt.Rows(i)("mail").ToString() & "| Sent Status :" & dt.Rows(i)("status").ToString)
            Next
            dt_g_letter = dt
        End If
    End Sub
End Class
