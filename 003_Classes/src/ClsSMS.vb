Imports System.Data.SqlClient
Imports System.IO
Imports System.Net
Imports Newtonsoft.Json

''' <summary>
''' SMS gateway settings (the single SMSSettings row that FrmSMS_Email_Task saves) and the
''' 4jawaly balance request. StatUs is True when a settings row was found.
''' </summary>
Public Class ClsSMS
    Public StatUs As Boolean = False
    Public TypeID As String = ""
    Public UserName As String = ""
    Public Password As String = ""
    Public SenderName As String = ""

    Public Sub GetDataSMS()
        StatUs = False
        Try
            Using cn As New SqlConnection(SqlConstring)
                cn.Open()
                Using cmd As New SqlCommand("Select SenderName,UserName,Password,TypeID from SMSSettings", cn)
                    Using dr As SqlDataReader = cmd.ExecuteReader
                        If dr.Read Then
                            SenderName = dr("SenderName").ToString
                            UserName = dr("UserName").ToString
                            Password = dr("Password").ToString
                            TypeID = dr("TypeID").ToString
                            StatUs = True
                        End If
                    End Using
                End Using
            End Using
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>Balance of a 4jawaly account (API key and secret), with Basic authentication.</summary>
    Public Function GetBalance4jawaly(ByVal App_key As String, ByVal App_secret As String) As Balance
        Dim req As HttpWebRequest = WebRequest.Create("https://api-sms.4jawaly.com/api/v1/account/area/me/packages?is_active=1")
        req.Method = "GET"
        req.Accept = "application/json"
        req.Headers("Authorization") = "Basic " & Convert.ToBase64String(System.Text.Encoding.ASCII.GetBytes(App_key & ":" & App_secret))
        Using reader As New StreamReader(req.GetResponse().GetResponseStream())
            Return JsonConvert.DeserializeObject(Of Balance)(reader.ReadToEnd())
        End Using
    End Function
End Class

''' <summary>4jawaly balance reply.</summary>
Public Class Balance
    Public Property code As String
    Public Property message As String
    Public Property total_balance As String
End Class

''' <summary>4jawaly send request: the messages and the values common to all of them.</summary>
Public Class SendData
    Public Property messages As List(Of messagesms)
    Public Property globals As Globals
End Class

Public Class messagesms
    Public Property text As String
    Public Property numbers As List(Of String)
End Class

Public Class Globals
    Public Property number_iso As String
    Public Property sender As String
End Class

''' <summary>4jawaly send reply.</summary>
Public Class _4jawalyRoot
    Public Property code As String
    Public Property message As String
End Class
