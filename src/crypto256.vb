Imports System.Security.Cryptography
Imports System.IO

''' <summary>
''' Keeps two files beside the executable: keyfile.cry, holding a per-install random string as
''' Base64 text, and licence.cry, holding licence lines of the form type:value encrypted with
''' Rijndael. Creating an instance runs GetKeyFile to fill sIV, so that string becomes the IV for
''' every Encrypt and Decrypt call on the instance. GetLicence either reads an existing licence into
''' LicType and LicValue or writes a new trial licence. EncrytpLic and DecryptLic do the file work
''' line by line around Encrypt and Decrypt.
''' </summary>
Class Simplecrypto

    ''' <summary>
    ''' ASCII bytes of this string form the key; the 256-bit key size needs exactly 32 characters.
    ''' </summary>
    Private sKy As String = "YOUR-32-CHARACTER-ENCRYPTION-KEY"
    ''' <summary>
    ''' Evaluated when the object is created, so a new instance reads or creates keyfile.cry before
    ''' any other member runs.
    ''' </summary>
    Private sIV As String = GetKeyFile()

    Private errmsg As String = ""

    ''' <summary>
    ''' Filled by DecryptLic from the last decrypted line, or set to trial data by GetLicence.
    ''' </summary>
    Public LicType As String = ""
    Public LicValue As String = ""

    ''' <summary>
    ''' Returns the random string: when the file is missing it is generated, stored in sIV and
    ''' written Base64-encoded; otherwise it is decoded from the file with a vbCr after each line,
    ''' which callers trim.
    ''' </summary>
    Public Function GetKeyFile() As String

        Dim ky As String = ""

        '01. kontrola jestli existuje soubor s klicem
        If File.Exists("keyfile.cry") = False Then
            '02. vygeneruje klic a ulozi ho do souboru
            Dim nahrazovacikey As String = Konfigurace.GetRandomString()
            sIV = nahrazovacikey
            EncrytpKey(nahrazovacikey)
            ' #######################################
            ky = nahrazovacikey

        Else
            ' 02. desifruje soubor pro ziskani klice
            ky = DecryptKey()

            ' ---
        End If

        Return ky
    End Function

    '
    ' MODUL PRO APPLIKOVANI LICENCI ------------------
    '
    Public Function EncrytpLic(ByVal retezec As String) As Boolean
        ' sifruje a vrati sifrovanou hodnotu
        Dim sifro As String
        ' A StreamWriter with no append flag overwrites any existing licence file.
        Dim fso As String = Application.StartupPath + "\licence.cry"
        Dim objWriter As New System.IO.StreamWriter(fso)

        Dim sr As New StringReader(retezec)
        Dim line As String = ""
        Dim sifr As New System.Text.UTF8Encoding()

        Try
            Do

                ' ReadLine yields Nothing at the end, and the VB string comparison treats an empty
                ' line the same, so writing stops at the first blank line.
                line = sr.ReadLine()
                '========================================
                ' vlastni zapis
                '========================================
                If line = vbNullString Then
                    Exit Do
                End If

                ' Each input line becomes one Base64 ciphertext line, which DecryptLic reads back
                ' line by line.
                sifro = Encrypt(line)
                objWriter.WriteLine(sifro)
            Loop

        Catch e As Exception
            objWriter.Close()
            ' Any failure closes the file and reports False instead of throwing.
            Return False
        End Try

        objWriter.Close()

        Return True

    End Function

    Public Function DecryptLic() As String

        Dim desifrovano As String
        Dim fso As String = Application.StartupPath + "\licence.cry"

        Dim objReader As New System.IO.StreamReader(fso)
        Dim sr As New StringReader(objReader.ReadToEnd())


        Dim line As String = ""
        Dim desR As String = ""
        Dim sifr As New System.Text.UTF8Encoding()
        Dim error_occured As Boolean = False
        Do

            line = sr.ReadLine()
            '========================================
            '
            If line = vbNullString Then
                Exit Do
            End If

            ' A Nothing result flags an error, but the loop still processes the remaining lines.
            desifrovano = Decrypt(line)

            If desifrovano Is Nothing Then
                error_occured = True

            Else

                ' vbCr joins the lines so StringReader.ReadLine can split them again below.
                desR += desifrovano + vbCr
            End If
            '========================================
        Loop

        objReader.Close()

        If error_occured = True Then
            MsgBox("Nepodařilo se dekódovat nastavení! Kontaktujte, prosím, technickou podporu.", "Chyba", "")
        Else


            Dim a2 As New StringReader(desR)
            Dim line2 As String = ""
            Dim type2 As String = ""
            Dim hod2 As String = ""
            Do

                line2 = a2.ReadLine()
                '========================================
                ' vlastni zapis
                '========================================
                If line2 = vbNullString Then
                    Exit Do
                End If

                ' Splits at the first colon, e.g. "trial:1234.5" gives type trial and value
                ' 1234.5; a line without a colon makes IndexOf return -1 and Substring throw.
                type2 = line2.Substring(0, line2.IndexOf(":"))
                hod2 = line2.Substring(line2.IndexOf(":") + 1)
                ' Each line overwrites both fields, so after the loop they hold the last line's
                ' values.
                LicType = type2
                LicValue = hod2

                '========================================
            Loop

        End If

        ' The decrypted text is returned even when an error message was shown.
        Return desR

    End Function

    Public Function GetLicenceKey() As String
        'vrati licencni klic pouzivaji hodnory tridy konfigurace

        '=====
        Dim a As New StringReader(Konfigurace.FyMacAddr)
        Dim j As String = ""
        Dim hex_result() As Byte
        Try
            Do
                j = a.ReadLine()
                If j = vbNullString Then
                    Exit Do
                End If
                ' Each line of the MAC value is encrypted, and only the last line's result is
                ' kept.
                hex_result = Encrypt(j)

            Loop

        Catch ex As Exception
            ' Any exception while encrypting returns an empty key.
            Return ""
        End Try

        Dim i As Integer = 0

        Dim delka As Integer = hex_result.Count
        Dim l As Integer = delka / 4

        ' Folds the bytes with XOR into one integer, e.g. bytes 5 and 3 give 6.
        For Each hexbyte As Byte In hex_result
            ' dosazeni vysledku
            i = i Xor hexbyte.ToString

        Next

        Return i.ToString

    End Function

    Public Sub GetLicence()

        If File.Exists(Application.StartupPath + "\licence.cry") = True Then


            DecryptLic()

        Else
            '  nema licenci
            '  toto teprv vytvori
            Me.LicType = "trial"
            ' Seconds since the Unix epoch in UTC, as a Double formatted with its fraction.
            Me.LicValue = (DateTime.UtcNow - New DateTime(1970, 1, 1, 0, 0, 0)).TotalSeconds.ToString

            ' Writing the trial line means later runs find the file and keep this first start
            ' time.
            EncrytpLic(LicType & ":" & LicValue)

            ' #######################################
        End If

    End Sub

    '
    ' MODUL PRO APPLIKOVANI LICENCI ------------------ kONEC
    '

    Private Function EncrytpKey(ByVal retezec As String) As Boolean
        ' sifruje a vrati sifrovanou hodnotu
        Dim fso As String = Application.StartupPath + "\keyfile.cry"
        Dim objWriter As New System.IO.StreamWriter(fso)

        Dim sr As New StringReader(retezec)
        Dim line As String = ""
        Dim sifr As New System.Text.UTF8Encoding()

        Try
            Do

                line = sr.ReadLine()
                '========================================
                ' vlastni zapis
                '========================================
                If line = vbNullString Then
                    Exit Do
                End If

                ' The key file is only Base64 of each line's ASCII bytes, not ciphertext.
                Dim InsB As Byte() = System.Text.Encoding.ASCII.GetBytes(line)
                objWriter.WriteLine(Convert.ToBase64String(InsB))
            Loop

        Catch e As Exception
            objWriter.Close()
            Return False
        End Try

        objWriter.Close()

        Return True

    End Function

    Private Function DecryptKey() As String

        Dim desifrovano As Byte()
        Dim fso As String = Application.StartupPath + "\keyfile.cry"

        Dim objReader As New System.IO.StreamReader(fso)
        Dim sr As New StringReader(objReader.ReadToEnd())


        Dim line As String = ""
        Dim desChanged As String = ""
        Dim sifr As New System.Text.UTF8Encoding()
        Dim error_occured As Boolean = False
        Do

            line = sr.ReadLine()
            '========================================
            '
            If line = vbNullString Then
                Exit Do
            End If
            desifrovano = Convert.FromBase64String(line)

            If desifrovano Is Nothing Then
                error_occured = True

            Else

                ' Bytes are decoded as UTF-8 though written as ASCII; for ASCII text both give the
                ' same string.
                desChanged += sifr.GetString(desifrovano) + vbCr
            End If
            '========================================
        Loop

        objReader.Close()

        If error_occured = True Then
            MsgBox("Nepodařilo se ověřit licenci! Kontaktujte, prosím, technickou podporu.", "Chyba", "--")
        End If

        Return desChanged

    End Function

    ''' <summary>
    ''' desifrovanni retzce
    ''' </summary>
    ''' <param name="prm_text_to_decrypt"></param>
    ''' <returns>desifrovany retezec</returns>
    ''' <remarks></remarks>
    Public Function Decrypt(ByVal prm_text_to_decrypt As String)
        Dim sEncryptedString As String = prm_text_to_decrypt

        Dim myRijndael As New RijndaelManaged()
        ' Zero padding means no padding bytes are removed; the 256-bit block size needs a 32-byte
        ' IV, so sIV must be 32 ASCII characters.
        myRijndael.Padding = PaddingMode.Zeros
        myRijndael.Mode = CipherMode.CBC
        myRijndael.KeySize = 256
        myRijndael.BlockSize = 256

        Dim key() As Byte
        Dim IV() As Byte

        key = System.Text.Encoding.ASCII.GetBytes(sKy)
        IV = System.Text.Encoding.ASCII.GetBytes(sIV)

        Dim decryptor As ICryptoTransform = myRijndael.CreateDecryptor(key, IV)

        ' Convert the ciphertext string into a byte array.
        Dim fromEncrypt() As Byte = Convert.FromBase64String(sEncryptedString)

        ' Allocate enough space for the encoded version
        Dim enc() As Byte = New Byte(fromEncrypt.Length) {}

        ' Decrypt the data.
        Dim msDecrypt As New MemoryStream(fromEncrypt)
        Dim csDecrypt As New CryptoStream(msDecrypt, decryptor, CryptoStreamMode.Read)
        ' A single Read fills a buffer one byte longer than the ciphertext; unfilled positions and
        ' zero padding stay as zero bytes in the returned string.
        csDecrypt.Read(enc, 0, enc.Length)

        Return System.Text.Encoding.ASCII.GetString(enc)

    End Function

    ''' <summary>
    ''' zasifrovani retezce
    ''' </summary>
    ''' <param name="prm_text_to_encrypt"></param>
    ''' <returns>zasifrovnay retezec</returns>
    ''' <remarks></remarks>
    Public Function Encrypt(ByVal prm_text_to_encrypt As String)
        Dim sToEncrypt As String = prm_text_to_encrypt

        '---------
        Dim myRijndael As New RijndaelManaged()
        ' Zero padding extends the plaintext to a multiple of 32 bytes, e.g. a 17-character line
        ' gives 32 bytes and a 44-character Base64 result.
        myRijndael.Padding = PaddingMode.Zeros
        myRijndael.Mode = CipherMode.CBC
        myRijndael.KeySize = 256
        myRijndael.BlockSize = 256

        Dim key() As Byte
        Dim IV() As Byte
        ' convertovani do bajtu
        key = System.Text.Encoding.ASCII.GetBytes(sKy)
        IV = System.Text.Encoding.ASCII.GetBytes(sIV)

        Dim encryptor As ICryptoTransform = myRijndael.CreateEncryptor(key, IV)

        '############
        Dim msEncrypt As New MemoryStream()
        Dim csEncrypt As New CryptoStream(msEncrypt, encryptor, CryptoStreamMode.Write)
        Dim toEncrypt() As Byte = System.Text.Encoding.ASCII.GetBytes(sToEncrypt)

        csEncrypt.Write(toEncrypt, 0, toEncrypt.Length)
        ' FlushFinalBlock pads and encrypts the last block; without it a line shorter than one
        ' block would produce no output.
        csEncrypt.FlushFinalBlock()
        Dim encrypted() As Byte = msEncrypt.ToArray()

        Return Convert.ToBase64String(encrypted)

    End Function

End Class
