Imports System.Text

Namespace Global.pelnodexModCommon

    ''' <summary>
    ''' The calling program's shared helpers that the card screens use: its folder, its INI files,
    ''' message boxes and the businesses (사업자) listed in SuClient.ini [Saup] as code=number,name.
    ''' </summary>
    Public Module modCommon

        ''' <summary>
        ''' The program's folder, where SuClient.ini and NPVPosCat.dll are.
        ''' </summary>
        Public BasePath As String = Application.StartupPath

        Private ReadOnly IniEncoding As Encoding = Encoding.GetEncoding(949)

        Public Structure SaupRecord
            Public SaupNo As String
            Public SaupName As String
        End Structure

        ''' <summary>
        ''' Reads a key as a Windows profile file does: section and key match in any letter case,
        ''' and a missing file, section or key reads as "".
        ''' </summary>
        Public Function IniFile_Read(iniFile As String, section As String, key As String) As String
            Dim lines = IniLines(iniFile)
            Dim at = FindKey(lines, section, key)
            If at < 0 Then
                Return ""
            End If
            Return lines(at).Substring(lines(at).IndexOf("="c) + 1).Trim()
        End Function

        ''' <summary>
        ''' Replaces the key in place, or adds it at the end of its section, creating the file and
        ''' the section when they are missing.
        ''' </summary>
        Public Sub IniFile_Write(iniFile As String, section As String, key As String, value As String)
            Dim lines = IniLines(iniFile)
            Dim entry = key & "=" & value
            Dim at = FindKey(lines, section, key)
            If at >= 0 Then
                lines(at) = entry
            Else
                at = FindSection(lines, section)
                If at < 0 Then
                    lines.Add("[" & section & "]")
                    lines.Add(entry)
                Else
                    Dim last = at
                    For i = at + 1 To lines.Count - 1
                        If IsSection(lines(i)) Then Exit For
                        If lines(i).Trim() <> "" Then last = i
                    Next
                    lines.Insert(last + 1, entry)
                End If
            End If
            IO.File.WriteAllText(iniFile, String.Join(Environment.NewLine, lines) & Environment.NewLine, IniEncoding)
        End Sub

        ''' <summary>
        ''' Shows a message box. Callers pass 1, which is no MessageBoxIcon value, for a notice.
        ''' </summary>
        Public Function Msg(text As String, buttons As MessageBoxButtons, kind As MessageBoxIcon, caption As String) As DialogResult
            If Not [Enum].IsDefined(GetType(MessageBoxIcon), kind) Then
                kind = MessageBoxIcon.Information
            End If
            Return MessageBox.Show(text, caption, buttons, kind)
        End Function

        ''' <summary>
        ''' The business whose two-digit code is given; an unknown code gives empty values.
        ''' </summary>
        Public Function WKSREC(code As String) As SaupRecord
            Return SaupOf(IniFile_Read(SettingsFile, "Saup", code))
        End Function

        Private Function SaupOf(value As String) As SaupRecord
            Dim fields = Split(value, ",", 2)
            Dim rec As SaupRecord
            rec.SaupNo = fields(0).Trim()
            rec.SaupName = If(fields.Length > 1, fields(1).Trim(), "")
            Return rec
        End Function

        ''' <summary>
        ''' Lists one item per business, its text starting with the code, and chooses the first.
        ''' </summary>
        Public Sub ComboSaupSet(combo As ComboBox)
            combo.Items.Clear()
            Dim lines = IniLines(SettingsFile)
            Dim at = FindSection(lines, "Saup")
            If at < 0 Then
                Return
            End If
            For i = at + 1 To lines.Count - 1
                If IsSection(lines(i)) Then Exit For
                Dim eq = lines(i).IndexOf("="c)
                If eq > 0 Then
                    combo.Items.Add(lines(i).Substring(0, eq).Trim() & " " & SaupOf(lines(i).Substring(eq + 1)).SaupName)
                End If
            Next
            If combo.Items.Count > 0 Then
                combo.SelectedIndex = 0
            End If
        End Sub

        Private ReadOnly Property SettingsFile As String
            Get
                Return BasePath & "\SuClient.ini"
            End Get
        End Property

        Private Function IniLines(iniFile As String) As List(Of String)
            If Not IO.File.Exists(iniFile) Then
                Return New List(Of String)
            End If
            Return New List(Of String)(IO.File.ReadAllLines(iniFile, IniEncoding))
        End Function

        Private Function IsSection(line As String) As Boolean
            Return line.Trim().StartsWith("[")
        End Function

        Private Function FindSection(lines As List(Of String), section As String) As Integer
            Return lines.FindIndex(Function(l) String.Equals(l.Trim(), "[" & section & "]", StringComparison.OrdinalIgnoreCase))
        End Function

        Private Function FindKey(lines As List(Of String), section As String, key As String) As Integer
            Dim at = FindSection(lines, section)
            If at < 0 Then
                Return -1
            End If
            For i = at + 1 To lines.Count - 1
                If IsSection(lines(i)) Then Exit For
                Dim eq = lines(i).IndexOf("="c)
                If eq > 0 AndAlso String.Equals(lines(i).Substring(0, eq).Trim(), key, StringComparison.OrdinalIgnoreCase) Then
                    Return i
                End If
            Next
            Return -1
        End Function

    End Module

End Namespace
