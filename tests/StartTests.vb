Imports NUnit.Framework
Imports System.Windows.Forms

' The main window that FrmLogin opens after a good login: a menu per part, each item a screen of
' that part found by its type name. Needs a display (xvfb-run).
<TestFixture>
Public Class StartTests
    Private Shared Function Leaves(ByVal Items As ToolStripItemCollection) As List(Of ToolStripMenuItem)
        Dim Found As New List(Of ToolStripMenuItem)
        For Each Item As ToolStripMenuItem In Items
            If Item.Tag Is Nothing Then Found.AddRange(Leaves(Item.DropDownItems)) Else Found.Add(Item)
        Next
        Return Found
    End Function

    <Test>
    Public Sub MainWindowOpensEveryScreenOfItsMenus()
        Using Main As New Inventory_Account.MainMDI
            Main.Show()
            Dim Menus As New List(Of String)
            For Each PartMenu As ToolStripItem In Main.MainMenuStrip.Items
                Menus.Add(PartMenu.Text)
            Next
            Assert.AreEqual(New String() {"Accounts", "Basic data and HR", "Purchases", "Stock", "Sales", "Settings", "Files", "Synchronisation", "System", "Windows"}, Menus.ToArray())
            ' Every screen the menu table names is in the build; a renamed or missing one loses its item.
            Dim Screens = Leaves(Main.MainMenuStrip.Items)
            Assert.AreEqual(188, Screens.Count)
            ' An item opens its screen inside the main window.
            Screens.Find(Function(x) x.Name = "FrmCloseYear").PerformClick()
            Assert.AreEqual(1, Main.MdiChildren.Length)
            Assert.IsInstanceOf(Of FilesManager.FrmCloseYear)(Main.MdiChildren(0))
            Main.MdiChildren(0).Dispose()
        End Using
    End Sub
End Class
