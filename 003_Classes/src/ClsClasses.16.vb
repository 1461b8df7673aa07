Imports System.IO
Imports System.Net
Imports System.Net.Mail
Imports System.Threading
Imports Google.Apis.Auth.OAuth2
Imports Google.Apis.Drive.v3
Imports Google.Apis.Services

Partial Public Class ClsClasses
    ''' <summary>
    ''' Sends a message the program has built through the Gmail account of EmailSettings (user name
    ''' and password, SMTP over TLS), from that account to ToEmail, or to the account itself when
    ''' ToEmail is "" (the owner's notices of added and edited documents). Nothing is sent while no
    ''' account is set.
    ''' </summary>
    Public Sub SendGoogleEmail(ByVal Mail As MailMessage, ByVal ToEmail As String)
        Try
            Dim mySet() As Object = GetEmailData()
            If mySet Is Nothing OrElse mySet(1).ToString = "" Then Exit Sub
            Mail.From = New MailAddress(mySet(1).ToString, mySet(0).ToString)
            Mail.To.Add(If(ToEmail <> "", ToEmail, mySet(1).ToString))
            Using smtp As New SmtpClient("smtp.gmail.com", 587)
                smtp.EnableSsl = True
                smtp.Credentials = New NetworkCredential(mySet(1).ToString, mySet(2).ToString)
                smtp.Send(Mail)
            End Using
        Catch ex As Exception
            WriteDebug(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Activation service calls that the maker's server answers. That server is not available
    ''' here, so they refuse: the reply is never the accepting "True" or "1", and PostRegisteration
    ''' activates nothing.
    ''' </summary>
    Function GETAPISENDACTIVATION(ByVal ParamArray Values() As Object) As String
        Return ""
    End Function

    Function GETAPIUPDATEACTIVATION(ByVal ParamArray Values() As Object) As String
        Return ""
    End Function
    ''' <summary>
    ''' Uploads a file to the Google Drive of the OAuth client in EmailSettings (as
    ''' UploadGoogleDriveInvoice does) and returns its id; with Share, anyone holding the link may
    ''' read it. Returns "" when no client id is set.
    ''' </summary>
    Private Function UploadGoogleDriveFile(ByVal Name As String, ByVal PathFile As String, ByVal Share As Boolean) As String
        Dim mySet() As Object = GetEmailData()
        If mySet Is Nothing OrElse mySet(3).ToString = "" Then Return ""
        Dim Credential As UserCredential = GoogleWebAuthorizationBroker.AuthorizeAsync(New ClientSecrets() With {.ClientId = mySet(3), .ClientSecret = mySet(4)}, New String() {DriveService.Scope.Drive}, "user", CancellationToken.None).Result
        Dim Service As New DriveService(New BaseClientService.Initializer() With {.HttpClientInitializer = Credential, .ApplicationName = GetApplicationName()})
        Dim NewFile As New Google.Apis.Drive.v3.Data.File With {.Name = Name}
        Using Stream As New FileStream(PathFile, FileMode.Open, FileAccess.Read)
            Dim Request As FilesResource.CreateMediaUpload = Service.Files.Create(NewFile, Stream, "")
            Request.Fields = "id"
            Request.Upload()
            NewFile = Request.ResponseBody
        End Using
        If NewFile Is Nothing Then Return ""
        If Share Then
            Dim Permission As New Google.Apis.Drive.v3.Data.Permission With {.Type = "anyone", .Role = "reader", .AllowFileDiscovery = False}
            Service.Permissions.Create(Permission, NewFile.Id).Execute()
        End If
        Return NewFile.Id
    End Function

    ''' <summary>Keeps a copy of a database backup (PathFile, made in Folder) on Google Drive.</summary>
    Public Sub UploadGoogleDriveBackup(ByVal DBName As String, ByVal Folder As String, ByVal PathFile As String)
        Try
            UploadGoogleDriveFile(DBName & " : " & Path.GetFileName(PathFile), PathFile, False)
        Catch ex As Exception
            WriteDebug(ex.Message)
        End Try
    End Sub

    ''' <summary>Uploads an exported report and mails its download link to ToEmail.</summary>
    Public Sub UploadGoogleDriveDoc(ByVal PathFile As String, ByVal ToEmail As String, ByVal NameFile As String)
        Try
            Dim Id As String = UploadGoogleDriveFile(NameFile, PathFile, True)
            If Id = "" Or ToEmail = "" Then Exit Sub
            Dim Mail As New MailMessage()
            Mail.Subject = NameFile
            Mail.Body = "https://drive.google.com/uc?id=" & Id
            SendGoogleEmail(Mail, ToEmail)
        Catch ex As Exception
            WriteDebug(ex.Message)
        End Try
    End Sub

    ''' <summary>Posts the registration history to the maker's server, which is not available here: nothing is sent.</summary>
    Function POSTAPIUPDATEHISTORY(ByVal ParamArray Values() As Object) As String
        Return ""
    End Function
End Class
