Imports System.IO

Public Module modActivation
    Public Const ProductID = "CD2"
    Public Const LicenseAlgorithmNumber = 1967
    Public Const UnLicensedLimit = 10
    Public KeyFilePath As String = ""
    Public Licensed As Boolean = False
    Public LicensedTo As String = ""
    Public LicenseKey As Integer = 0

    ''' <summary>
    ''' Sets Licensed, LicensedTo and LicenseKey from the key file in ServerDataPath, which
    ''' Application_Start must already have set; a read failure, a failed check value or an expired
    ''' date falls back to trial mode, and a locally valid key is then checked online.
    ''' </summary>
    Sub KeyCheck()
        Dim ValidatedKey As Boolean
        Dim strName As String = ""
        Dim strKey As String = ""
        Dim intKey As Integer
        Dim dateTest As DateTime
        Dim longTest As Long
        Dim longKeyDate As Long
        Dim longCheckSum As Long

        KeyFilePath = ServerDataPath & "LicenseKey.txt"
        If File.Exists(KeyFilePath) Then
            'Make sure we can delete the file
            If My.Computer.FileSystem.GetFileInfo(KeyFilePath).IsReadOnly Then
                ' A read-only key file is deleted, so it is treated as absent below.
                My.Computer.FileSystem.DeleteFile(KeyFilePath, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            End If
        End If

        Try
            If File.Exists(KeyFilePath) Then
                ' The fields are read in the order CreateKey writes them: name, key, creation
                ' check value, binary expiry date and a second check value.
                FileOpen(1, KeyFilePath, OpenMode.Input)
                Input(1, strName)
                Input(1, strKey)
                Input(1, longCheckSum)
                Input(1, longKeyDate)
                Input(1, longTest)
                FileClose(1)
                intKey = Val(strKey)
                dateTest = File.GetCreationTime(KeyFilePath)

                ' Both check values are recomputed from the file's creation time, which CreateKey
                ' read before writing them, so a file created at another moment fails; the key
                ' also fails once its stored expiry date has passed.
                If longCheckSum <> dateTest.DayOfYear * LicenseAlgorithmNumber + dateTest.Millisecond * 77 Or longTest <> CLng(longKeyDate / 24434607) + dateTest.Year + dateTest.DayOfYear * 1234567 Or (Date.FromBinary(longKeyDate) < Now) Then
                    'Key has been modified or has expired
                    strName = "None"
                    intKey = 0
                    'delete the key
                    My.Computer.FileSystem.DeleteFile(KeyFilePath, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
                End If
            Else
                strName = "None"
                intKey = 0
            End If
        Catch ex As Exception
            strName = "None"
            intKey = 0
        End Try
        strName = Trim$(strName)
        ' The fallback values always fail here because their key is zero.
        ValidatedKey = ValidateKey(strName, intKey)

        If ValidatedKey Then
            Licensed = True
            LicensedTo = strName
            LicenseKey = intKey
        Else
            Licensed = False
            LicensedTo = "Trial Mode"
            LicenseKey = 0
        End If

        If Licensed Then OnlineKeyCheck()
    End Sub

    ''' <summary>
    ''' If the activation service cannot be reached within the 3000 ms timeout, the local result
    ''' stands; otherwise the returned binary date either ends the license and deletes the key file
    ''' or is written into a fresh key file.
    ''' </summary>
    Sub OnlineKeyCheck()
        If Licensed = False Then Return
        Dim validDate As Long
        Dim localName As String

        Try
            Dim ActSvr As New com.privitrasystems.activation.Activation
            ActSvr.Timeout = 3000
            localName = My.Computer.Name
            validDate = ActSvr.CheckKey(ProductID, LicensedTo, localName)
        Catch ex As Exception
            'could not contact the activation server
            Return
        End Try

        'Check that the dates have not been expired
        If (Date.FromBinary(validDate) < Now) Then
            'no longer licensed - delete the key
            File.Delete(KeyFilePath)
            Licensed = False
            LicensedTo = "Trial Mode"
        Else
            'Dates are good - recreate the license key
            CreateKey(LicensedTo, LicenseKey, validDate)
        End If

    End Sub

    ''' <summary>
    ''' A key passes only when it equals the sum of the name's character codes times 1967 plus
    ''' 12151967, so names with the same letters in any order, such as AB and BA, share one key; an
    ''' empty name or a zero key fails at once.
    ''' </summary>
    Function ValidateKey(ByVal Name As String, ByVal Key As Integer) As Boolean
        Dim intValue As Integer, I As Integer
        'Remove any trailing spaces
        Name = Trim$(Name)

        If Name = "" Or Name = vbNullString Or Key = 0 Or Key = vbEmpty Then
            ValidateKey = False
            Exit Function
        End If

        intValue = 0

        For I = 1 To Len(Name)
            intValue = intValue + Asc(Mid$(Name, I, 1))
        Next I

        If Key = (intValue * 1967 + 12151967) Then
            ValidateKey = True
        Else
            ValidateKey = False
        End If

    End Function 'ValidateKey

    Function CreateKey(ByVal Name As String, ByVal Key As Integer, ByVal binDate As Long) As Boolean
        Dim dateCreate As Date
        Try
            If File.Exists(KeyFilePath) Then File.Delete(KeyFilePath)

            ' The file is created empty first so that its creation time can be read and built into
            ' the check values that KeyCheck later compares against File.GetCreationTime.
            FileOpen(1, KeyFilePath, OpenMode.Output, OpenAccess.Write)
            FileClose(1)
            dateCreate = File.GetCreationTime(KeyFilePath)

            FileOpen(1, KeyFilePath, OpenMode.Output, OpenAccess.Write)
            ' Write stores each value as a delimited field that KeyCheck reads back with Input in
            ' the same order.
            Write(1, Name)
            Write(1, Key)

            Write(1, dateCreate.DayOfYear * LicenseAlgorithmNumber + dateCreate.Millisecond * 77)
            Write(1, binDate)
            Write(1, CLng(binDate / 24434607) + dateCreate.Year + dateCreate.DayOfYear * 1234567)
            FileClose(1)

            CreateKey = True
        Catch ex As Exception
            ' A file error is reported only through this False result, which OnlineKeyCheck does
            ' not inspect.
            CreateKey = False
        End Try
    End Function

End Module
