''' <summary>
''' Opens the main window and checks three things: the seven tab captions in order, that the
''' template editor's starting text passes the Template check, and the opening lines of the
''' information text.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub MainFormOpensWithItsTabsStartingTemplateAndInformation()
        Using form As New Frm_main()
            form.Show()
            Assert.Equal({"Customers", "Templates", "Generate letters", "View letters", "Send letters", "Monitor letters", "Information"},
                         form.tc_main.TabPages.Cast(Of TabPage)().Select(Function(page) page.Text))
            Assert.True(New Template("start", form.rtb_temp.Text).Check())
            Assert.StartsWith("Viking" & vbCrLf & "Support: support@mail.example", form.Txt_info.Text)
        End Using
    End Sub
End Class
