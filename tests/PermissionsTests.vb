Imports NUnit.Framework

<TestFixture>
Public Class PermissionsTests
    ' Every screen asks ClsPermissions whether the user's flag string grants its right.
    <Test>
    Public Sub RightIsGrantedOnlyByAOneAtItsPosition()
        Dim Per As New Classes.ClsPermissions
        Assert.IsTrue(Per.HasPermission("0110", 2))
        Assert.IsFalse(Per.HasPermission("0110", 4))
        Assert.IsFalse(Per.HasPermission("0110", 5), "a position past the end denies")
        Assert.IsFalse(Per.HasPermission("0210", 2), "only 1 grants")
        Assert.IsFalse(Per.HasPermission("0110", 0), "a position below 1 denies")
    End Sub
End Class
