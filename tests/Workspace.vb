Imports System.IO
Imports System.Reflection
Imports System.Text
Imports System.Windows.Forms
Imports pelnodexModCommon

''' <summary>
''' A program folder of its own for each test (BasePath, with SuClient.ini and the stand-in
''' terminal), and the message boxes that Msg shows, read and closed.
''' </summary>
Module Workspace

    Public ReadOnly Cp949 As Encoding = Encoding.GetEncoding(949)

    Public Function NewBase() As String
        Dim dir = Path.Combine(Path.GetTempPath(), "velreRa-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Dim bin = Path.GetDirectoryName(GetType(frmKOCES).Assembly.Location)
        For Each name In {"SuClient.ini", "NPVPosCat.dll"}
            File.Copy(Path.Combine(bin, name), Path.Combine(dir, name))
        Next
        BasePath = dir
        Return dir
    End Function

    Public ReadOnly Property Settings As String
        Get
            Return BasePath & "\SuClient.ini"
        End Get
    End Property

    ''' <summary>Runs the action and returns the text of each message box it showed, closing each.</summary>
    Public Function Messages(action As Action) As List(Of String)
        Dim seen As New List(Of String)
        Dim field = GetType(MessageBox).GetNestedType("MessageBoxForm", BindingFlags.NonPublic).GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                        seen.Add(CStr(field.GetValue(box)))
                        box.Close()
                    Next
                End Sub
            timer.Start()
            action()
        End Using
        Return seen
    End Function

    ''' <summary>A key pressed in the control, as the keyboard raises it: KeyDown, then KeyPress.</summary>
    Public Sub Press(target As Control, key As Keys, Optional typed As Char = Nothing)
        Dim raise = Sub(name As String, e As EventArgs) GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {e})
        raise("OnKeyDown", New KeyEventArgs(key))
        If typed <> Nothing Then
            raise("OnKeyPress", New KeyPressEventArgs(typed))
        End If
    End Sub

End Module
