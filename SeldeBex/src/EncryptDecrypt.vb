Imports System.Security.Cryptography
Imports System.IO

Module EncryptDecrypt
Private Enum CryptoAction
    'Define the Enum CryptoAction with two
    ' values: ActionEncrypt and ActionDecrypt.
    ActionEncrypt = 1
    ActionDecrypt = 2
End Enum
Private FSInput As FileStream 'Declares the variable that
'will contain the FileStream object
' for the input file.
Private FSOutput As FileStream 'Declares the variable that
'will contain the FileStream object
' for the output file.
Dim StrFileToEncrypt As String = Settings.DateFile
Dim StrFileToDecrypt As String = Settings.DateFile
Dim StrOutputEncrypt As String = Settings.DateFileTemp
Dim StrOutputDecrypt As String = Settings.DateFileTemp
Private Function CreateKey(ByVal StrPassword As String) As Byte()
    '-----------------------------------------------------
    'Purpose: Creates and returns an Encryption key.
    '-----------------------------------------------------
    Dim BytKey() As Byte
    Dim BytResult() As Byte
    'Convert the string into an array of characters.
    Dim CharArr() As Char = StrPassword.ToCharArray()
    'Obtain and increment the upper bounds of the array.
    Dim intLength As Integer = CharArr.GetUpperBound(0) + 1
    'Resize the array to equal the length of the string.
    ReDim BytKey(intLength - 1)
    For i As Integer = 0 To CharArr.GetUpperBound(0)
        'Copies all of the characters from CharArr
        ' into the BytKey array.
        BytKey(i) = CByte(Asc(CharArr(i)))
    Next
    'Compute the hash value based on the byte array
    ' returned from the previous loop.
    Dim SHA512 As New SHA512Managed()
    BytResult = SHA512.ComputeHash(BytKey)
    'Redimension the byte array based on first 256 bits
    'of the hash.
    ReDim BytKey(31)
    For i As Integer = 0 To 31
        'Copy the first 256 bits into the byte array.
        BytKey(i) = BytResult(i)
    Next
    Return BytKey
End Function 'CreateKey
Private Function CreateIV(ByVal StrPassword As String) As Byte()
'----------------------------------------------------
'Purpose: Creates a IV hash value for
'AES algorithm (Rijdael). 
'----------------------------------------------------
    Dim BytIV() As Byte
    Dim BytResult() As Byte
    'Convert the string into an array of characters.
    Dim CharArr() As Char = StrPassword.ToCharArray()
    'Obtain and increment the upper bounds of the array.
    Dim intLength As Integer = CharArr.GetUpperBound(0) + 1
    'Resize the array to equal the length of the string.
    ReDim BytIV(intLength - 1)
    For i As Integer = 0 To CharArr.GetUpperBound(0)
        'Copies all of the characters from CharArr into the
        'BytIV array.
        BytIV(i) = CByte(Asc(CharArr(i)))
    Next
    'Compute the hash value based on the byte array BytIV.
    Dim SHA512 As New SHA512Managed()
    BytResult = SHA512.ComputeHash(BytIV)
    ReDim BytIV(15)
    For i As Integer = 32 To 47
        'Start at 32 and read the next 128 bits into the
        'BytIV array.
        BytIV(i - 32) = BytResult(i)
    Next
    Return BytIV
End Function 'CreateIV
Private Sub EncryptOrDecryptFile(ByVal StrInputFile As String, ByVal StrOutputFile As String, ByVal BytKey() As Byte, ByVal bytIV() As Byte, ByVal Direction As CryptoAction)
    '-----------------------------------------------------------
    ' Purpose: Uses the Key and IV provided to encrypt or 
    'decrypt the input data.
    '   StrInputFile - Contains the name of the input file
    'that will be encrypted or decrypted.
    '   StrOutputFile - Contains the name of the output file.
    '   BytKey - Byte array containg the Key used in the 
    'encryption or decryption of the data.
    '------------------------------------------------------------
    Try
        FSInput = New FileStream(StrInputFile, FileMode.Open, FileAccess.Read)
        FSOutput = New FileStream(StrOutputFile, FileMode.OpenOrCreate, FileAccess.Write)
        FSOutput.SetLength(0)
        Dim Bytebuffer(4096) As Byte 'Holds a block of bytes for processing.
        Dim bytBlockSize As Integer 'Holds the number of bytes currently being processed.
        Dim lngFileSize As Long = 0 'Holds the size of the file being read.
        Dim lngTotalBytes As Long = FSInput.Length 'Holds the total number of bytes processed.

        Dim Scrypt As CryptoStream = Nothing 'Create a null instance of the
        ' cryptography stream object.
        Dim trmAes As Security.Cryptography.RijndaelManaged
        trmAes = New RijndaelManaged() 'Define the AES object.
        Select Case Direction ' Perform either an encrypt or decrypt based on enumeration.

            Case CryptoAction.ActionEncrypt
                'Create the encryptor transform object based on the key and IV passed to this subroutine.
                Scrypt = New CryptoStream(FSOutput, trmAes.CreateEncryptor(BytKey, bytIV), CryptoStreamMode.Write)
            Case CryptoAction.ActionDecrypt
                'Create the decryptor transcorm object based on the key and IV passed to this subroutine.
                Scrypt = New CryptoStream(FSOutput, trmAes.CreateDecryptor(BytKey, bytIV), CryptoStreamMode.Write)
        End Select
        'Use a while statement to read small blocks of the input file into the output file.
        While lngFileSize < lngTotalBytes
            bytBlockSize = FSInput.Read(Bytebuffer, 0, 4096) 'Read a small block into a buffer.
            Scrypt.Write(Bytebuffer, 0, bytBlockSize) 'Process the data and write to the file.
            lngFileSize += bytBlockSize 'Obtain the total number of bytes processed (for the loop).
        End While
        Scrypt.Close() 'Close the CryptoStream Object after loop exits.
        FSInput.Close() 'Close the input file.
        FSOutput.Close() 'Close the output file.
        'to keep same file type
        If Direction = CryptoAction.ActionEncrypt Then
            Dim Fileinfo As New IO.FileInfo(StrFileToEncrypt)
            Fileinfo.Delete()
            FileCopy(Settings.DateFile & " Temp", Settings.DateFile)
            Kill(Settings.DateFile & " Temp")
        End If

        If Direction = CryptoAction.ActionDecrypt Then
            Dim Fileinfo As New IO.FileInfo(StrFileToDecrypt)
            Fileinfo.Delete()
            FileCopy(Settings.DateFile & " Temp", Settings.DateFile)
            Kill(Settings.DateFile & " Temp")
        End If

        If Direction = CryptoAction.ActionEncrypt Then
            Exit Sub
        End If
    Catch ex As Exception When Err.Number = 53
    Catch ex As Exception
        FSInput.Close()
        FSOutput.Close()

        If Direction = CryptoAction.ActionDecrypt Then
            Kill(Settings.DateFile & " Temp")
            MsgBox("Please check to make sure that you entered the correct password.", MsgBoxStyle.Exclamation, "Invalid Password")
        Else
            Kill(Settings.DateFile & " Temp")
            MsgBox("This file cannot be encrypted.", MsgBoxStyle.Exclamation, "Invalid File")
        End If
        'to allow program to close while loading
        Exit Sub
    End Try
End Sub 'EncryptOrDecryptFile
Public Sub EncryptFile()
    ' procedure to encrypt the Settings.EnDecryptionKey Settings.DateFile
    Dim BytKey() As Byte = CreateKey(Settings.EnDecryptionKey) 'Call the CreateKey function
    'to create an Encrytion key.

    Dim BytIV() As Byte = CreateIV(Settings.EnDecryptionKey) ' Call the CreateIV function to
    'create an IV hash value.

    EncryptOrDecryptFile(StrFileToEncrypt, Settings.DateFile & " Temp", BytKey, BytIV, CryptoAction.ActionEncrypt)
End Sub
Public Sub DecryptFile()
    ' procedure to decrypt the Settings.EnDecryptionKey Settings.DateFile
    Dim BytKey() As Byte = CreateKey(Settings.EnDecryptionKey) 'Call the CreateKey function
    'to create an Encrytion key.
    Dim BytIV() As Byte = CreateIV(Settings.EnDecryptionKey) ' Call the CreateIV function to
    'create an IV hash value.

    EncryptOrDecryptFile(StrFileToDecrypt, Settings.DateFile & " Temp", BytKey, BytIV, CryptoAction.ActionDecrypt)
End Sub
End Module
