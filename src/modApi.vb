Imports pelnodexModCommon

''' <summary>
''' Access to the KOCES agent's settings file, ITintVAN.ini in the folder saved as SuClient.ini
''' [KOCES Setup] Path; PATH_ROOT and PATH_ITINI name that folder and file.
''' </summary>
Module modApi

    ''' <summary>
    ''' Mode "W" writes the value under section and key; "R" returns the stored value.
    ''' </summary>
    Public Function IniFile_WR(section As String, key As String, value As String, mode As String) As String
        PATH_ROOT = IniFile_Read(BasePath & "\SuClient.ini", "KOCES Setup", "Path")
        PATH_ITINI = PATH_ROOT & "\ITintVAN.ini"
        If mode = "W" Then
            IniFile_Write(PATH_ITINI, section, key, value)
            Return value
        End If
        Return IniFile_Read(PATH_ITINI, section, key)
    End Function

End Module
