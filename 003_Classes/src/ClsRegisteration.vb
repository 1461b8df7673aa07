' Manages the demo run counter and machine-bound activation, both stored through ClsClasses
' registry helpers. GetInformationSystem rebuilds an encrypted signature from processor and
' motherboard serials and stored key data, then compares it with the stored signature.
' SetInformationDemo advances an encrypted counter while no key is stored, and GetCountDemo shows
' 100 minus it. PostRegisteration validates the key online and writes the signature.
Imports System.Data.SqlClient
Imports SystemInfo
Public Class ClsRegisteration
    Dim SysInformation As New ClsSystemInfo
    Dim Clsmain As New ClsClasses
    'Date In Registr Windows
    Dim KeySTr As String = "KeyInNor"
    Dim KeySTrSC As String = "KeyInNorSC"
    Dim ApplicationDemo As String = "INNorVD"
    Dim ApplicationDemo1 As String = "WindowSys32"
    Dim DateIn As String = "DateInvoice"
    Dim NumberIn As String = "InvoiceNo"
    Dim Active As String = "0X000000(1)"
    Dim TYP As String = "INVACCNOR"
    Dim ASH As String = ""
    Dim ASC As String = ""
    'Demo Class Varaible
    Public CPU As String = ""
    Public MAT As String = ""
    Public HAD As String = ""
    Public InKeyNo As String = ""
    Public InDate As String = ""
    Public InNo As String = ""

    Public Tocken As Boolean = False
    Public Demo As Integer = 0
    ''' <summary>
    ''' Demo ends as 1 when the signatures match. It ends as 2 when they differ and the counter has
    ''' reached 100, and as 0 otherwise. On a mismatch, the key, invoice number and date fields are
    ''' blanked.
    ''' </summary>
    Sub GetInformationSystem()
        Try
            ASC = Clsmain.GetRegValueDemo(ApplicationDemo, KeySTrSC)
            InKeyNo = Clsmain.GetRegValueDemo(ApplicationDemo, KeySTr)
            InNo = Clsmain.GetRegValueDemo(ApplicationDemo, NumberIn)
            InDate = Clsmain.GetRegValueDemo(ApplicationDemo, DateIn)
            CPU = SysInformation.GetProcessorSerialNumber
            MAT = SysInformation.GetMotherboardSerialNumber
            HAD = SysInformation.GetHardDiskSerialNumber
            ' HAD is read but not part of the signature. CreateInformationSystem concatenates the
            ' same parts in the same order, so a signature stored at activation matches here only
            ' on the same processor and motherboard.
            ASH = ClsEncr_Descr.Encrypt(CPU & MAT & TYP & InKeyNo & InNo & InDate)
            If ASH = ASC Then
                Tocken = True
                Demo = 1
            Else
                Demo = 0
                InNo = "" : InDate = "" : InKeyNo = ""
                ' Reaching 100 also writes the Active marker, which makes every later
                ' SetInformationDemo call first reset the counter to 100.
                If ClsEncr_Descr.Decrypt(Clsmain.GetRegValueDemo(ApplicationDemo, ApplicationDemo)) >= 100 Then
                    Clsmain.SetCommCurrentUserVarDemo(ApplicationDemo1.ToString, ApplicationDemo1, Active)
                    Demo = 2
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub
    Function CreateInformationSystem(ByVal KeyNo As String, ByVal InvNo As String, ByVal InDate As String)
        CPU = SysInformation.GetProcessorSerialNumber
        MAT = SysInformation.GetMotherboardSerialNumber
        HAD = SysInformation.GetHardDiskSerialNumber
        Return ClsEncr_Descr.Encrypt(CPU & MAT & TYP & KeyNo & InvNo & InDate)

    End Function
    Sub SetInformationDemo()
        If CStr(Clsmain.GetRegValueDemo(ApplicationDemo1, ApplicationDemo1)) = Active Then Clsmain.SetCommCurrentUserVarDemo(ApplicationDemo.ToString, ApplicationDemo, ClsEncr_Descr.Encrypt(100))
        ' Counts only while no key is stored. An empty counter starts at 1; otherwise the
        ' decrypted value is raised by one and encrypted again. For example, a stored 7 becomes 8,
        ' and GetCountDemo then shows 92.
        If CStr(Clsmain.GetRegValueDemo(ApplicationDemo, KeySTr)) = "" Then
            If CStr(Clsmain.GetRegValueDemo(ApplicationDemo, ApplicationDemo)) = "" Then
                Clsmain.SetCommCurrentUserVarDemo(ApplicationDemo.ToString, ApplicationDemo, ClsEncr_Descr.Encrypt(1))
            Else
                Clsmain.SetCommCurrentUserVarDemo(ApplicationDemo.ToString, ApplicationDemo, ClsEncr_Descr.Encrypt(ClsEncr_Descr.Decrypt(Clsmain.GetRegValueDemo(ApplicationDemo, ApplicationDemo)) + 1))
            End If
            Clsmain.SetCommCurrentUserVarDemo(ApplicationDemo.ToString, KeySTr, "")
            Clsmain.SetCommCurrentUserVarDemo(ApplicationDemo.ToString, KeySTrSC, "")
        End If
    End Sub
    Function GetCountDemo()
        Return Clsmain.GetMsg("DemoNoN") & " " & (100 - (ClsEncr_Descr.Decrypt(Clsmain.GetRegValueDemo(ApplicationDemo, ApplicationDemo))))
    End Function
    ''' <summary>
    ''' Returns "Ok", "EKey", "EPass" or "NoInt". If the send call does not answer "True", or the
    ''' first call answers neither "1" nor "0", no Return runs and the result is Nothing.
    ''' </summary>
    Function PostRegisteration(ByVal KeyNo As String, ByVal InvNo As String, ByVal InDate As String, ByVal InVer As String, ByVal InProgName As String)
        If Clsmain.ConnectToInternet = True Then
            Dim RE As String = Clsmain.GETAPIACTIVATION(KeyNo, InDate, InvNo, 1)

            If RE = """1""" Then
                Dim RandNum As String = ""
                RandNum = Clsmain.RandProduct()
                ' CPU and MAT are sent as the fields currently hold them, so GetInformationSystem
                ' or CreateInformationSystem must already have run on this instance.
                If Clsmain.GETAPISENDACTIVATION(Clsmain.GetEnter2("CompanyInformation", "CINameArb"), InvNo, InDate, KeyNo, InVer, InProgName, CPU, MAT, My.Computer.Name, ModClasses.UserLoginID, RandNum, "D", Clsmain.MaxAccount("Select Count(*) from Items"), Clsmain.MaxAccount("Select Count(*) from AllInvoices where FrmValue=9"), Clsmain.MaxAccount("Select Count(*) from AllInvoices where FrmValue=12"), Clsmain.MaxAccount("Select Count(*) from AllVouchers where FrmValueVoucher=0"), Clsmain.MaxAccount("Select Count(*) from AllVouchers where FrmValueVoucher=1"), Clsmain.MaxAccount("Select Count(*) from MoveGaid"), 1) = """True""" Then
                    Dim RKey As String = ""
                    RKey = InputBox("الرجاء ادخال الرقم السري التشغيلي.. ؟", "تفعيل النظام", "")
                    ' The typed code must equal the random code just sent. Only then is activation
                    ' confirmed and the signature, key, date, invoice number and Active marker
                    ' stored.
                    If RKey = RandNum Then
                        If Clsmain.GETAPIUPDATEACTIVATION(RandNum, CPU, MAT, KeyNo, InDate, InvNo, 1) = """1""" Then
                            System.Windows.Forms.MessageBox.Show(Clsmain.GetMsg("ActivedN"), Clsmain.GetMsg("HeaderRepN"))
                            Clsmain.SetCommCurrentUserVarDemo(ApplicationDemo, KeySTrSC, CreateInformationSystem(KeyNo, InvNo, InDate))
                            Clsmain.SetCommCurrentUserVarDemo(ApplicationDemo, KeySTr, KeyNo)
                            Clsmain.SetCommCurrentUserVarDemo(ApplicationDemo, DateIn, InDate)
                            Clsmain.SetCommCurrentUserVarDemo(ApplicationDemo, NumberIn, InvNo)
                            Clsmain.SetCommCurrentUserVarDemo(ApplicationDemo1.ToString, ApplicationDemo1, Active)
                            Clsmain.SaveSettingKeyNo("1")
                            Return "Ok"
                        Else
                            System.Windows.Forms.MessageBox.Show(Clsmain.GetMsg("EnterKeyN"), Clsmain.GetMsg("HeaderRepN"))
                            Return "EKey"
                        End If
                    Else
                        System.Windows.Forms.MessageBox.Show(Clsmain.GetMsg("PassEnterKeyN"), Clsmain.GetMsg("HeaderRepN"))
                        Return "EPass"
                    End If
                End If
            ElseIf RE = """0""" Then
                System.Windows.Forms.MessageBox.Show(Clsmain.GetMsg("EnterKeyN"), Clsmain.GetMsg("HeaderRepN"))
                Return "EKey"
            End If
        Else
            System.Windows.Forms.MessageBox.Show(Clsmain.GetMsg("InterntNotfoundN"), Clsmain.GetMsg("HeaderRepN"))
            Return "NoInt"
        End If
    End Function
End Class
