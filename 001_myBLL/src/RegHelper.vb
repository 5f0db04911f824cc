''' <summary>
''' Builds, encrypts and reads back a machine-identity string. The string joins the application
''' version, the installed UI culture's English name, the current user name and the first logical
''' disk's volume serial, separated by semicolons. GetRegData assembles the string and Encrypt
''' protects it. ParseRegData and SplitRegData run Decrypt and split on semicolons, and SplitRegData
''' falls back to a T-separated hex form read by HexToText. Encrypt and Decrypt share the class-wide
''' key and IV, so both must be set, through init or the properties, before either is called, and
''' every caller in the process sees the same values.
''' </summary>
Public Class RegHelper

#Region "Init"

    ''' <summary>
    ''' Shared TripleDES IV used by both directions; TripleDES needs 8 bytes here, so another length
    ''' makes setting py.IV throw.
    ''' </summary>
    Private Shared m_CryptIV As Byte()
    ''' <summary>
    ''' Text that Encrypt and Decrypt hash with MD5 to form the key; ASCII encoding turns any
    ''' non-ASCII character into '?' before hashing.
    ''' </summary>
    Private Shared m_CryptKey As String

    Public Shared Property CryptIV() As Byte()
        Get
            Return m_CryptIV
        End Get
        Set(ByVal value As Byte())
            m_CryptIV = value
        End Set
    End Property

    Public Shared Property CryptKey() As Object
        Get
            Return m_CryptKey
        End Get
        Set(ByVal value As Object)
            m_CryptKey = CStr(value)
        End Set
    End Property

    ''' <summary>
    ''' Sets both shared crypto values in one call; run it before GetRegData, ParseRegData,
    ''' SplitRegData, Encrypt or Decrypt.
    ''' </summary>
    Public Shared Sub init(ByVal btIV As Byte(), ByVal strKey As String)
        RegHelper.CryptIV = btIV
        RegHelper.CryptKey = strKey
    End Sub
#End Region


#Region "公有函数"

    ''' <summary>
    ''' 获取操作系统的语言件
    ''' </summary>
    ''' <returns>语系</returns>
    Public Shared Function GetSystemLanguage() As String
        ' Same culture name that GetRegData stores as its second field.
        Return My.Computer.Info.InstalledUICulture.EnglishName
    End Function

    ''' <summary>
    ''' 获取注册表项的内容
    ''' </summary>
    ''' <returns>注册表项的值</returns>
    Public Shared Function GetRegData() As Object
        Dim strTimeZone, strPCUser As String
        Dim strVersion As String
        Dim strHDInfo As String
        Dim strRegdata As String

        strVersion = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision
        strTimeZone = My.Computer.Info.InstalledUICulture.EnglishName
        strPCUser = My.User.Name
        strHDInfo = GetDiskSerial()

        ' ParseRegData and SplitRegData read fields by position in this order; a semicolon inside
        ' the user name would shift the later fields.
        strRegdata = strVersion & ";" & strTimeZone & ";" & strPCUser & ";" & strHDInfo
        strRegdata = Encrypt(strRegdata)

        Return strRegdata
    End Function

    ''' <summary>
    ''' 将注册表项解析。 解析速度快，但是返回带分隔符的“收集分隔符： 版本号、系统语言、PC用户名集合”
    ''' </summary>
    ''' <param name="reg">需要解析的注册表项内容</param>
    ''' <returns>返回“版本号、系统语言、PC用户名集合”</returns>
    Public Shared Function ParseRegData(ByVal reg As String) As String
        Dim strTimeZone, strPCUser As String
        Dim arrData$() : ReDim arrData$(4)
        Dim strReturn$ = String.Empty
        Dim strCPUInfo$ = String.Empty
        Dim strVersion As String

        ' Decrypt yields an empty string for empty or undecryptable input, which skips parsing and
        ' returns empty.
        Dim strReg As String = Decrypt(reg)
        Try
            If strReg <> "" Then
                arrData = strReg.Split(";"c)

                strVersion = arrData(0)
                ' Culture and user are hex-encoded so only their last five hex digits are kept;
                ' user "abc" becomes "616263" and contributes "16263".
                strTimeZone = CStr(TextToHex(arrData(1)))
                strPCUser = CStr(TextToHex(arrData(2)))
                ' Strings with three fields leave the ID part empty.
                If arrData.Length = 4 Then  '为了兼容Ver 2.1前的代码
                    strCPUInfo = arrData(3)
                End If

                ' Result shape is "V2.5.7CU…USR16263ID" followed by the serial. Hex shorter than
                ' five digits makes Substring throw, and the empty Catch then leaves the result
                ' empty.
                strReturn = "V" & strVersion & "CU" & strTimeZone.Substring(strTimeZone.Length - 5, 5) & "USR" & strPCUser.Substring(strPCUser.Length - 5, 5) & "ID" & strCPUInfo
            End If
        Catch ex As Exception
        End Try

        Return strReturn
    End Function

    ''' <summary>
    ''' 解析注册表项 解析速度慢
    ''' </summary>
    ''' <param name="reg">注册表项的值</param>
    ''' <param name="strVersion">返回版本号</param>
    ''' <param name="strLanguage">返回系统语言</param>
    ''' <param name="strPCUser">返回PC用户名</param>
    Public Shared Sub SplitRegData(ByVal reg As String, ByRef strVersion As String, ByRef strLanguage As String, ByRef strPCUser As String)

        Dim strReg As String = Decrypt(reg)
        Dim arrData$()
        Dim arrVersion$()

        ' An empty decrypt result, from empty or undecryptable input, is treated as the older
        ' unencrypted form.
        If strReg <> "" Then
            arrData = strReg.Split(";"c)
            strVersion = arrData(0)
            strLanguage = arrData(1)
            strPCUser = arrData(2)
        Else
            '兼容 1.9.0.10 以前版本
            arrVersion = reg.Split("T"c)
            ' Hex digits never include 'T', so it can separate the encoded fields. Fewer than
            ' three parts raises an index exception, since nothing here catches it.
            strVersion = HexToText(arrVersion(0))
            strLanguage = HexToText(arrVersion(1))
            strPCUser = HexToText(arrVersion(2))
        End If

    End Sub

    ''' <summary>
    ''' 将扩展型 HEX 转化成文字
    ''' </summary>
    ''' <param name="hextext">需要解码的 HEX 串</param>
    ''' <returns>返回解码后的文字</returns>
    ''' <remarks>原理：先将 HEX 串解码成 A 串，再将 A 再解码成 B 串，接着将 B 串解码成 最终函数的返回值。
    ''' 由于该解码方案是为了获取 注册表值，而不是网络传输和存储，故不符合HEX解码 到 正常字符。
    ''' 故本方法是用于本专用方法 </remarks>
    Public Shared Function HexToText(ByVal hextext As String) As String
        Dim aa$
        Dim adata$
        aa$ = String.Empty
        adata = String.Empty
        ' Reads two characters at a time, so "4142" gives "AB"; an odd-length input decodes its
        ' last single digit alone.
        For i = 1 To Len(hextext) Step +2
            aa$ = Mid(hextext, i, 2)
            adata = adata$ + (Chr(Val("&h" & aa$)))
        Next i

        Return adata
    End Function

    ''' <summary>
    ''' 获取硬盘设备序列号
    ''' </summary>
    ''' <returns>返回硬盘设备的 序列号</returns>
    Public Shared Function GetDiskSerial() As String

        '获取一个硬盘的ID

        Dim DriveObjectSet
        Dim DriveObject
        Dim strHDNum As String = String.Empty
        Dim str As String = ""
        Try
            DriveObjectSet =
                GetObject("winmgmts:{impersonationLevel=impersonate}").InstancesOf("Win32_LogicalDisk")
            ' Only the first disk returned is used, because the GoTo leaves the loop after reading
            ' it; with no disks the result stays empty.
            For Each DriveObject In DriveObjectSet
                str = DriveObject.VolumeSerialNumber
                strHDNum = str
                GoTo resume_
            Next
        Catch ex As Exception
            ' Any WMI failure yields this fixed placeholder instead of a serial.
            strHDNum = "00000"
        End Try

resume_:
        Return strHDNum

    End Function

    ''' <summary>
    ''' 加密数据，得到加密过的注册表值
    ''' </summary>
    ''' <param name="strData">需要加密的数据</param>
    ''' <returns>返回加密后的注册表值</returns>
    ''' <remarks>引用自：.NET Framework类参考</remarks>
    Public Shared Function Encrypt(ByVal strData As String) As String

        Dim py = New System.Security.Cryptography.TripleDESCryptoServiceProvider
        Dim hashmd5 = New System.Security.Cryptography.MD5CryptoServiceProvider

        Dim byteReg() As Byte

        ' VB treats an empty string as equal to Nothing, so "" also takes the else branch and
        ' returns String.Empty.
        If strData <> Nothing Then
            Try

                byteReg = System.Text.Encoding.ASCII.GetBytes(strData)


                ' MD5 yields 16 bytes, a valid TripleDES key size, so any key text gives a usable
                ' key.
                py.Key = hashmd5.ComputeHash(System.Text.Encoding.ASCII.GetBytes(CryptKey))
                py.IV = CryptIV


                ' Base64 makes the ciphertext storable as text; Decrypt reverses it with
                ' FromBase64String.
                strData = Convert.ToBase64String(py.CreateEncryptor().TransformFinalBlock(byteReg, 0, byteReg.Length))


                Return strData

            Catch e As System.Security.Cryptography.CryptographicException
                Throw e
            Catch e As FormatException
                Throw e
            Catch e As Exception
                Throw e
            Finally
                ' Runs after both the return and any rethrow, clearing the provider and hash
                ' objects.
                py.Clear()
                hashmd5.Clear()
                py = Nothing
                hashmd5 = Nothing
            End Try
        Else

            Encrypt = String.Empty

        End If

    End Function

    ''' <summary>
    ''' 对数据进行解密
    ''' </summary>
    ''' <param name="strEncrypted">加密后的数据</param>
    ''' <returns>返回解密后的数据</returns>
    ''' <remarks>引用自：Ref .NET Framework 类参考 </remarks>
    Public Shared Function Decrypt(ByVal strEncrypted As String) As String
        Dim py = New System.Security.Cryptography.TripleDESCryptoServiceProvider
        Dim hashmd5 = New System.Security.Cryptography.MD5CryptoServiceProvider

        Dim byteReg() As Byte

        If strEncrypted <> Nothing Then
            Try

                byteReg = Convert.FromBase64String(strEncrypted)

                py.Key = hashmd5.ComputeHash(System.Text.Encoding.ASCII.GetBytes(CryptKey))
                py.IV = CryptIV


                ' A wrong key or IV, bad Base64 or padding failure raises an exception that the
                ' empty Catch absorbs, so execution falls to the final empty return.
                Return System.Text.Encoding.ASCII.GetString(py.CreateDecryptor().TransformFinalBlock(byteReg, 0, byteReg.Length))

            Catch e As Exception

            Finally
                py.Clear()
                hashmd5.Clear()
                py = Nothing
                hashmd5 = Nothing
            End Try

        Else
            Return String.Empty
        End If

        ' Reached only after an exception was caught above.
        Return String.Empty
    End Function

    ''' <summary>
    ''' 将文字解码，得到十六进制的编码
    ''' </summary>
    ''' <param name="str">需要解码的文字</param>
    ''' <returns>十六进制的编码</returns>
    Public Shared Function TextToHex(ByVal str) As Object
        Dim I, str1
        str1 = ""
        For I = 1 To Len(str)
            ' Hex drops leading zeros, so "AB" gives "4142" but a tab gives the single digit "9".
            str1 = str1 + Hex(Asc(Mid(str, I, 1)))
        Next
        Return str1
    End Function

    ''' <summary>
    ''' 解码十六进制
    ''' </summary>
    ''' <param name="str">需要解码的十六进制编码</param>
    ''' <returns>解码后的文字</returns>
    Public Shared Function HexDecode(ByVal str) As Object
        Dim I, str1
        str1 = ""
        For I = 1 To Len(str) Step 2
            ' Decodes the same two-digit pairs as HexToText, but CLng raises an exception for a
            ' pair that is not valid hex.
            str1 = str1 + Chr(CLng("&H" & Mid(str, I, 2)))
        Next
        Return str1

    End Function

#End Region

End Class
