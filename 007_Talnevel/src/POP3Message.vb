Imports System.Net.Sockets
Imports System.IO
Imports System.Text
Class POP3Message
    Dim Server As TcpClient
    Dim NetStrm As NetworkStream
    Dim RdStrm As StreamReader
    Public Structure Message
        Public _From As String
        Public _To As String
        Public _Date As String
        Public _Subject As String
        Public _Sender As String
        Public _CC As String
        Public _BCC As String
        Public _Received As String
        Public _Body As String
    End Structure
    Public Function Connect() As Integer
        Dim Str As String
        Dim Ret As String
        Dim Buff() As [Byte]

        Dim Msgs As String
        Dim strArr() As String

        Dim strhost As String = SetAgenda.Default.POP3

        If strhost.Trim = "" Then
            Exit Function
        End If


        Try
            Server = New TcpClient(strhost.Trim, 110)
            NetStrm = Server.GetStream()
            RdStrm = New StreamReader(Server.GetStream)

        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Function
        End Try


        Dim strUser As String
        Dim strPass As String

        strUser = SetAgenda.Default.user
        Str = "USER " & strUser.Trim & vbCrLf
        Buff = System.Text.Encoding.ASCII.GetBytes(Str.ToCharArray)
        NetStrm.Write(Buff, 0, Buff.Length)
        Ret = RdStrm.ReadLine()

        If Ret.Substring(0, 4) = "-ERR" Then
            MsgBox("Invalid user name")
            Return -1
        End If

        strPass = SetAgenda.Default.password
        Str = "PASS " & strPass & vbCrLf
        Buff = System.Text.Encoding.ASCII.GetBytes(Str.ToCharArray)
        NetStrm.Write(Buff, 0, Buff.Length)
        Ret = RdStrm.ReadLine()

        If Ret.Substring(0, 4) = "-ERR" Then
            MsgBox("Invalid password")
            Return -1
        End If

        Str = "STAT" & vbCrLf
        Buff = System.Text.Encoding.ASCII.GetBytes(Str.ToCharArray)
        NetStrm.Write(Buff, 0, Buff.Length)
        Ret = RdStrm.ReadLine()

        If Ret.Substring(0, 4) = "-ERR" Then
            MsgBox("Could not log you in")
            Return -1
        End If

        Str = "STAT" & vbCrLf
        Buff = System.Text.Encoding.ASCII.GetBytes(Str.ToCharArray)
        NetStrm.Write(Buff, 0, Buff.Length)
        Ret = RdStrm.ReadLine()

        If Ret.Substring(0, 4) = "-ERR" Then
            MsgBox("Could not log you in")
            Return -1
        End If

        Msgs = Ret
        strArr = Msgs.Split(New Char() {" "c})
        Dim Msgcount As Integer = CInt(strArr(1))
        Return Msgcount
    End Function
    Public Function DeleteMessage(ByVal msgIndex As Integer)
        Dim Str As String
        Dim Ret As String
        Dim Buff() As [Byte]

        'DELE MsgId
        Str = "DELE " + msgIndex.ToString + vbCrLf
        Buff = System.Text.Encoding.ASCII.GetBytes(Str.ToCharArray)
        NetStrm.Write(Buff, 0, Buff.Length)
        Ret = RdStrm.ReadLine()

        If Ret.Substring(0, 4) = "-ERR" Then
            MsgBox("Could not delete message")
            Return -1
        Else
            Return 1
        End If
    End Function

    Public Function Quit()
        Dim Str As String
        Dim Buff() As [Byte]
        'QUIT
        Str = "QUIT " + vbCrLf
        Buff = System.Text.Encoding.ASCII.GetBytes(Str.ToCharArray)
        Try
            NetStrm.Write(Buff, 0, Buff.Length)
            Dim Ret As String = RdStrm.ReadLine()
        Catch ex As Exception
        End Try

    End Function

    Public Function CreateFromText(ByVal strMessage As String) As Message
        Dim x As Integer
        Dim strkey, strBody, strval As String
        Dim strArr() As String

        Dim Message As New Message

        x = InStr(1, strMessage, vbCrLf + vbCrLf)
        If Not (x = 0) Then
            strkey = strMessage.Substring(0, x - 1)
            strBody = strMessage.Substring(x + 1, strMessage.Length - strkey.Length - 3)
            Message._Body = strBody
        Else
            Throw New Exception("Invalid message format")
        End If
        strArr = Split(strkey, vbCrLf)
        For Each strelement As String In strArr
            x = strelement.IndexOf(":")
            If x >= 0 Then
                strkey = strelement.Substring(0, x)
            Else
                strkey = ""
            End If
            strval = strelement.Substring(x + 1)

            Select Case strkey.ToLower
                Case "received"
                    Message._Received = strval
                Case "from"
                    Message._From = strval
                Case "sender"
                    Message._Sender = strval
                Case "to"
                    Message._To = strval
                Case "cc"
                    Message._CC = strval
                Case "bcc"
                    Message._BCC = strval
                Case "subject"
                    Message._Subject = strval
                Case "date"
                    Message._Date = strval
            End Select
        Next
        Return Message
    End Function
    Public Function GetMessage(ByVal msgindex As Integer) As String
        Dim Str As String
        Dim Ret As String
        Dim Buff() As [Byte]
        Try

            'RETR MsgId
            Str = "RETR " + msgindex.ToString + vbCrLf
            Buff = System.Text.Encoding.ASCII.GetBytes(Str.ToCharArray)
            NetStrm.Write(Buff, 0, Buff.Length)
            Ret = RdStrm.ReadLine()

            If Ret.Substring(0, 4) <> "-ERR" Then
                Dim msg As String
                Do While Ret <> "."
                    msg = msg + Ret + vbCrLf
                    Ret = RdStrm.ReadLine()
                Loop
                Return msg
            End If
        Catch ex As InvalidOperationException
            MsgBox("Message retrieval failed: " + vbCrLf + Err.ToString)
        End Try
    End Function

    Protected Friend Function DecodeTextContent(ByVal Content As String, Optional ByVal ContentTransferEncoding As String = "", Optional ByVal Charset As String = "", Optional ByVal ContainsSubHeader As Boolean = False) As String
        '________________________________________________________________________________________________'
        'This Function Extracts The Textual Body From A Message And Decodes The Encoding, If Any Given '
        'Parameters:                                                                                    '
        '   Content As String: The Textual Message                                                      '
        '   Optional ContentTransferEncoding: The ContentTransferEncoding As Specified In The Header.   '
        '       If Not Set, Function Tries To Retrieve The Value Automatically, Which May Fail          '
        '       When A "Content-Transfer-Encoding"-Field Exists Inside The Body                         '
        '   Optional Charset: The Charset As Specified In The Header.                                   '
        '       If Not Set, Function Tries To Retrieve The Value Automatically,                         '
        '       Which May Fail When A "charset"-Phrase Exists Inside The Body                           '
        '   Optional Contains SubHeader: If Set To True, Searches For A Headerend, And Starts There     '
        '   Attention:                                                                                  '
        '   - If You Specify A Content-Transfer-Encoding As Well As Charset, And Your Content Contains '
        '   Values Via Get_ValueString() That Are Part Of The Message-Body, Get_ValueString Will Return'
        '   Values That Are Part Of The Body In The First Place, Because The Body Is Being Decoded      '
        '   Before Trying To Get Those Values, And An Already Decoded String Won't Be Found Again       '
        '________________________________________________________________________________________________'

        Dim i As Integer
        Dim SourceString As String
        Dim tmpCharset As String
        Dim tmpEncoding As String

        If ContainsSubHeader = True Then
            SourceString = Content.Substring(Content.IndexOf(vbCrLf + vbCrLf) + 4)
        ElseIf Content.StartsWith(vbCrLf + vbCrLf) Then
            SourceString = Content.Substring(4)
        Else
            SourceString = Content
        End If

        If Not ContentTransferEncoding = "" Then
            tmpEncoding = ContentTransferEncoding.ToLower
        Else : tmpEncoding = Me.GetValueString(Content, "Content-Transfer-Encoding:").ToLower
        End If

        If Charset = "" Then
            tmpCharset = Me.GetValueString(Content, "charset=", True)
        Else : tmpCharset = Charset
        End If

        Select Case tmpEncoding
            Case "base64"
                SourceString = ConvertStringEncodingFromBase64Ex(SourceString, tmpCharset) & vbCrLf & vbCrLf
            Case "quoted-printable"
                SourceString = SourceString.Replace("=" & vbCrLf, "")
                SourceString = SourceString.Replace("=", "%")
                If Not tmpCharset = "" Then
                    SourceString = System.Web.HttpUtility.UrlDecode(SourceString, System.Text.Encoding.GetEncoding(tmpCharset))
                Else
                    SourceString = System.Web.HttpUtility.UrlDecode(SourceString)
                End If
            Case Else
                If Not tmpCharset = "" Then
                    SourceString = ConvertStringEncoding(SourceString, tmpCharset)
                Else : SourceString = SourceString
                End If
        End Select
        Return SourceString
    End Function
    Protected Friend Function GetValueString(ByVal SourceString As String, ByVal Key As String, Optional ByVal ContainsQuotationMarks As Boolean = False, Optional ByVal ContainsSemicolon As Boolean = False) As String
        '____________________________________________________________________________________________'
        'This Function Searches The Source For The Phrase As Provided By Parameter Key.             '
        'If ContainsQuotationMarks Is Set To True, Searches For The First Occurence Of Two Quotation'
        'Marks After Key. And Extracts The Value Between The Quotation Marks                        '
        'If ContainsSemicolon Is Set To True, And There Are No Quotation Marks Specified, Searches  '
        'For The First Semicolon After Key And Extracts The Value Between Them                      '
        '____________________________________________________________________________________________'
        Dim Pos As Integer
        Dim Value As String
        Dim Temp As String = SourceString.ToLower
        Pos = Temp.IndexOf(Key.ToLower)
        Dim Posa As Integer
        Dim PosB As Integer
        If Not Pos = -1 Then
            Pos += Key.Length
            Value = SourceString.Substring(Pos, Temp.IndexOf(vbCrLf, Pos) - Pos).TrimStart(New Char() {}).TrimEnd(New Char() {})
            If ContainsSemicolon Then
                If Not Value.IndexOf(";") = -1 Then
                    Value = Value.Substring(0, Value.IndexOf(";"))
                End If
            End If
            If ContainsQuotationMarks Then
                Posa = Value.IndexOf("""")
                If Not Posa = -1 Then
                    PosB = Value.IndexOf("""", Posa + 1)
                    If Not PosB = -1 Then
                        Value = Value.Substring(Posa + 1, PosB - Posa - 1)
                    Else : Value = Value.Substring(Posa + 1)
                    End If
                End If
            End If
            Return Value
        End If
        Return ""
    End Function
    Protected Friend Shared Function ConvertStringEncodingFromBase64Ex(ByVal SourceString As String, ByVal Charset As String)
        '_________________________________________________________________________________________________________________'
        'This Function Take A Base64-Encoded String, Decodes It To A Binary, Fills A Byte-Array With This              '
        'And Converts It To A String Using The Char-Set Provided                                                        '
        'Parameters:                                                                                                    '
        '   SourceString As String: The String To Be Converted                                                          '
        '   Charset As String:      The Name Of The Encoding To Be Converted To.                                        '
        '       If Not Set, Machine Default Will Be Applied                                                             '
        '_________________________________________________________________________________________________________________'
        Dim Encoding As Text.Encoding

        Try
            If Charset = "" Then
                Encoding = Text.Encoding.Default() ' Machine Default
            Else : Encoding = Text.Encoding.GetEncoding(Charset)
            End If
            Return Encoding.GetString(System.Convert.FromBase64String(SourceString))
        Catch SystemException As Exception
            Return ""
        End Try

    End Function
    Protected Friend Shared Function ConvertStringEncoding(ByVal SourceString As String, ByVal Charset As String) As String
        '________________________________________________________________________________________________________________________________'
        'This Function Either Converts A String With A Certain Code-Page, Or Transforms A String To Unicode Using The Character Sets'
        'Of Two Code Pages                                                                                                               '
        'Parameters:                                                                                                                     '
        '   SourceString As String: The String To Be Converted                                                                           '
        '   Charset As String:      The Name Of The Encoding To Be Converted To.                                                         '
        '       Keywords "8bit" And "" Will Convert The String To Unicode Using Machine Default Code Page                               '
        '_______________________________________________________________________________________________________________________________'
        Dim Encoding As Text.Encoding
        Dim t As String
        Try
            If Charset = "8bit" Or Charset = "" Then
                Encoding = Text.Encoding.Default 'ANSI-Coding
            Else
                Encoding = Text.Encoding.GetEncoding(Charset)
            End If
            t = Encoding.GetString(Text.Encoding.ASCII.GetBytes(SourceString))
            Return t
        Catch ex As Exception
            Return Text.Encoding.Default.GetString(Text.Encoding.ASCII.GetBytes(SourceString))
        End Try
    End Function
End Class
