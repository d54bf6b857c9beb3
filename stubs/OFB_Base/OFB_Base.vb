' Stand-in for the maker's shared library OFB_Base, which can't be had here. It holds only the
' members that the launcher calls, each doing its work from what the callers expect of it.
Public Class OFB_Base

    ''' <summary>
    ''' The environment variable that names the project folder for a run from a project tree.
    ''' </summary>
    Private Const sProjectVar As String = "GSP_PROJECT_DIR"

    ''' <summary>
    ''' No program folder starts with this, so without a project folder no run counts as one
    ''' from the project tree.
    ''' </summary>
    Private Const sNoProject As String = "|"

#Region " Folders "

    ''' <summary>
    ''' The project folder comes from GSP_PROJECT_DIR; its language files lie in
    ''' BasisFiles\lng.
    ''' </summary>
    Public Sub GetProjectDirs(ByRef projectDir As String, ByRef projectLngDir As String)
        projectDir = Environment.GetEnvironmentVariable(sProjectVar)
        If String.IsNullOrEmpty(projectDir) Then projectDir = sNoProject
        projectDir = Norm(projectDir).TrimEnd(Path.DirectorySeparatorChar)
        projectLngDir = Path.Combine(projectDir, "BasisFiles", "lng")
    End Sub

    ''' <summary>
    ''' The ini folder is the user folder, made when missing; when it can't be made, the
    ''' program folder. The language folder ends with a separator, so callers append file
    ''' names, and lng(0) takes the language file name kept in gedlng.ini.
    ''' </summary>
    Public Sub DefineDirs_Lng(ByVal appDir As String, ByVal usrDir As String, ByVal projectDir As String, ByVal projectLngDir As String,
                              ByRef iniDir As String, ByRef lngDir As String, ByRef boIniUsrDir As Boolean, ByRef lng() As String, ByVal group As Char)
        appDir = Norm(appDir)
        Try
            iniDir = Norm(usrDir)
            Directory.CreateDirectory(iniDir)
            boIniUsrDir = True
        Catch ex As Exception
            iniDir = appDir
            boIniUsrDir = False
        End Try
        If appDir.StartsWith(projectDir) Then
            lngDir = Norm(projectLngDir) & Path.DirectorySeparatorChar
        Else
            lngDir = Path.Combine(appDir, "lng") & Path.DirectorySeparatorChar
        End If
        Dim sLng As String = Get1LineFile(Path.Combine(iniDir, "gedlng.ini"))
        If sLng.Length > 0 Then lng(0) = sLng
    End Sub

    ''' <summary>
    ''' The older GedSetting.ini becomes GspSetting.ini, in the ini folder and in the program
    ''' folder.
    ''' </summary>
    Public Sub RenameGedSetting(ByVal iniDir As String, ByVal appDir As String)
        For Each sDir As String In {iniDir, appDir}
            Dim sOld As String = Path.Combine(Norm(sDir), "GedSetting.ini")
            If File.Exists(sOld) Then
                File.Copy(sOld, Path.Combine(Norm(sDir), "GspSetting.ini"), True)
                File.Delete(sOld)
            End If
        Next
    End Sub

    ''' <summary>
    ''' The folder dialog takes the settings' folder without its trailing separator; a drive
    ''' or root folder keeps it.
    ''' </summary>
    Public Function BuildPath(ByVal sPath As String) As String
        Dim sTemp As String = sPath.TrimEnd("\"c, "/"c)
        Return IIf(sTemp.Length = 0 OrElse sTemp.EndsWith(":"), sPath, sTemp)
    End Function

    Public Sub DeleteFiles(ByVal sDir As String, ByVal sPattern As String)
        For Each sFile As String In Directory.GetFiles(Norm(sDir), sPattern)
            File.Delete(sFile)
        Next
    End Sub

    Private Function Norm(ByVal sPath As String) As String
        Return sPath.Replace("\"c, Path.DirectorySeparatorChar)
    End Function

#End Region

#Region " Files "

    ''' <summary>
    ''' The first line of the file, "" when it is missing or empty.
    ''' </summary>
    Public Function Get1LineFile(ByVal sFile As String) As String
        If Not File.Exists(sFile) Then Return ""
        Using oFiR As New StreamReader(sFile, Encoding.Default)
            Return If(oFiR.ReadLine(), "")
        End Using
    End Function

    ''' <summary>
    ''' The first line of the file, else of the alternative file, else "".
    ''' </summary>
    Public Function Get1LineIniFile(ByVal sFile As String, ByVal sAltFile As String, ByVal boFlag As Boolean) As String
        Return Get1LineFile(IIf(File.Exists(sFile), sFile, sAltFile))
    End Function

    Public Function GetMultiLineIniFile(ByVal sFile As String, ByVal sX As String) As String()
        Return File.ReadAllLines(sFile, Encoding.Default)
    End Function

    ''' <summary>
    ''' A file that is not valid UTF-8 is taken as Windows-1252 and written again as UTF-8
    ''' without byte order mark.
    ''' </summary>
    Public Sub CheckAndConvert2Utf8N(ByVal sFile As String, ByVal boFlag As Boolean)
        Dim aBytes As Byte() = File.ReadAllBytes(sFile)
        Try
            Dim sTemp As String = New UTF8Encoding(False, True).GetString(aBytes)
        Catch ex As DecoderFallbackException
            File.WriteAllText(sFile, Encoding.GetEncoding(1252).GetString(aBytes), New UTF8Encoding(False))
        End Try
    End Sub

#End Region

#Region " Texts "

    ''' <summary>
    ''' The placeholders %1 to %4 are replaced by the four values, as the language files write
    ''' them.
    ''' </summary>
    Public Function InsDat(ByVal sText As String, ByVal s1 As String, ByVal s2 As String, ByVal s3 As String, ByVal s4 As String) As String
        Return sText.Replace("%1", s1).Replace("%2", s2).Replace("%3", s3).Replace("%4", s4)
    End Function

    ''' <summary>
    ''' A language line "index=text" sets that element of the array; other lines are left out.
    ''' </summary>
    Public Sub LngTxtBuild(ByVal sLine As String, ByRef arr() As String)
        Dim sId As String = "", sText As String = "", iIdx As Integer
        SplitNameText(sId, sText, sLine, "="c)
        If Integer.TryParse(sId, iIdx) AndAlso iIdx >= 0 AndAlso iIdx <= arr.GetUpperBound(0) Then arr(iIdx) = sText
    End Sub

    ''' <summary>
    ''' Splits the line at the first separator into the trimmed name and the text after it.
    ''' </summary>
    Public Sub SplitNameText(ByRef sId As String, ByRef sText As String, ByVal sLine As String, ByVal cSep As Char)
        Dim iPos As Integer = sLine.IndexOf(cSep)
        If iPos < 0 Then
            sId = sLine.Trim
            sText = ""
        Else
            sId = sLine.Substring(0, iPos).Trim
            sText = sLine.Substring(iPos + 1)
        End If
    End Sub

    ''' <summary>
    ''' The ";"-separated list fills the array from its start; the array keeps its length.
    ''' With boTrim the entries are trimmed.
    ''' </summary>
    Public Sub String2Arr(ByVal sText As String, ByRef arr() As String, ByVal boTrim As Boolean)
        Dim lParts As String() = sText.Split(";"c)
        For i As Integer = 0 To Math.Min(arr.Length, lParts.Length) - 1
            arr(i) = IIf(boTrim, lParts(i).Trim, lParts(i))
        Next
    End Sub

    Public Function Date2YYYYMMDD(ByVal dDate As Date) As String
        Return dDate.ToString("yyyyMMdd")
    End Function

    ''' <summary>
    ''' The number in the text when it lies within the range; else the user is told, and the
    ''' nearest value within the range comes back.
    ''' </summary>
    Public Function ChkRange(ByVal dMin As Decimal, ByVal dMax As Decimal, ByVal sText As String,
                             ByVal sName As String, ByVal sMsg As String, ByVal sTitle As String) As Decimal
        Dim dVal As Decimal
        If Decimal.TryParse(sText, dVal) AndAlso dVal >= dMin AndAlso dVal <= dMax Then Return dVal
        MessageBox.Show(InsDat(sMsg, sName, sText, dMin, dMax), sTitle, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Return Math.Min(dMax, Math.Max(dMin, dVal))
    End Function

#End Region

#Region " Licence "

    ''' <summary>
    ''' texts(0) with the licence names of the licence file, texts(1) when it names none.
    ''' </summary>
    Public Function GetLicInfoN(ByVal iniDir As String, ByVal licName As String, ByVal texts() As String) As String
        Dim sNames As String = "", sFile As String = iniDir & licName
        If File.Exists(sFile) Then
            For Each sLine As String In File.ReadAllLines(sFile)
                If sLine.StartsWith("LicNam=") Then sNames &= IIf(sNames = "", "", ", ") & sLine.Substring(7)
            Next
        End If
        Return IIf(sNames = "", texts(1), InsDat(texts(0), sNames, "", "", ""))
    End Function

    ''' <summary>
    ''' The licence groups that cover the program group: the group itself.
    ''' </summary>
    Public Sub GetLizenzGruppe(ByVal group As Char, ByRef arr() As String)
        arr = {group.ToString}
    End Sub

    ''' <summary>
    ''' The licence check stays in force: this stand-in knows no valid key, so it always
    ''' answers "" (no valid licence).
    ''' </summary>
    Public Function ChkLizenzDataN(ByVal iniDir As String, ByVal appDir As String, ByVal group As Char, ByVal arr() As String) As String
        Return ""
    End Function

#End Region

End Class
