' Checks ClsRegisteration's demo-run counter and licence state, and that ClsEncr_Descr's encrypted
' password reads back unchanged. SetUp reads the stored demo count before each test and TearDown
' writes it back, so tests that spend demo starts leave the machine's count as they found it.
Imports NUnit.Framework

' The licence and demo checks of ClsRegisteration, and the settings the login screen keeps
' encrypted through ClsEncr_Descr.
<TestFixture>
Public Class ClassesTests
    Private ReadOnly Clsmain As New Classes.ClsClasses
    Private SavedCount As Object

    <SetUp>
    Public Sub KeepDemoCount()
        SavedCount = Clsmain.GetRegValueDemo("INNorVD", "INNorVD")
    End Sub

    <TearDown>
    Public Sub RestoreDemoCount()
        Clsmain.SetCommCurrentUserVarDemo("INNorVD", "INNorVD", CStr(If(SavedCount, "")))
    End Sub

    Private Shared Function UsesLeft(ByVal Reg As Classes.ClsRegisteration) As Integer
        Dim s As String = CStr(Reg.GetCountDemo()).Trim()
        ' GetCountDemo's text ends with the count after its last space, so only that last word is
        ' parsed; a text with no space gives LastIndexOf -1, and the whole string is parsed.
        Return CInt(s.Substring(s.LastIndexOf(" "c) + 1))
    End Function

    <Test>
    Public Sub EachStartOfAnUnregisteredCopyUsesOneDemoRun()
        ' MyApplication_Startup calls SetInformationDemo; FrmDemoWarning shows GetCountDemo.
        Dim Reg As New Classes.ClsRegisteration
        Reg.SetInformationDemo()
        Dim Before As Integer = UsesLeft(Reg)
        Reg.SetInformationDemo()
        ' The first call sets the baseline, so one more start must lower the remaining count by
        ' exactly one.
        Assert.AreEqual(Before - 1, UsesLeft(Reg))
    End Sub

    <Test>
    Public Sub AMachineWithoutAKeyIsNotLicensed()
        Dim Reg As New Classes.ClsRegisteration
        Reg.SetInformationDemo()
        Reg.GetInformationSystem()
        Assert.IsFalse(Reg.Tocken)
        Assert.AreNotEqual(1, Reg.Demo)
        Assert.AreEqual("", Reg.InKeyNo)
    End Sub

    <Test>
    Public Sub TheServerPasswordIsKeptEncryptedAndReadBack()
        ' FrmLogin stores it with EncryptPassword; ModInventory_Account reads it with Decrypt.
        Dim Stored As String = New Classes.ClsEncr_Descr().EncryptPassword("Sa#2024")
        Assert.AreNotEqual("Sa#2024", Stored)
        Assert.AreEqual("Sa#2024", Classes.ClsEncr_Descr.Decrypt(Stored))
    End Sub
End Class
