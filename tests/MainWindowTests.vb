''' <summary>
''' Checks the window's layout: the three top menus and the four tab titles, in order.
''' </summary>
Public Class MainWindowTests

    <Fact>
    Public Sub MainWindowOpensWithMenuAndFourTabs()
        Using form = OpenForm()
            Assert.Equal({"&File", "&Tools", "&Help"}, form.MainMenuStrip.Items.Cast(Of ToolStripItem)().Select(Function(i) i.Text).ToArray())
            Assert.Equal({"Patient Management", "Clinical Studies", "Consent Management", "Audit & Verification"},
                         form.MainTabControl.TabPages.Cast(Of TabPage)().Select(Function(t) t.Text).ToArray())
        End Using
    End Sub

End Class
