Public Class StartTests
    <Fact>
    Public Sub MainFormOpensWithItsTabsAndStartingTemplate()
        Using form As New Frm_main()
            form.Show()
            Dim tabs = CType(form.Controls("tc_main"), TabControl)
            Assert.Equal({"Customers", "Templates", "Generate letters", "View letters", "Send letters", "Monitor letters", "Information"},
                         tabs.TabPages.Cast(Of TabPage)().Select(Function(page) page.Text))
            Assert.True(New Template("start", form.Controls.Find("rtb_temp", True)(0).Text).Check())
        End Using
    End Sub
End Class
