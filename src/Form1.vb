Imports Microsoft.Win32
Imports System.Drawing
Imports System.IO

Public Class Form1

    ''' <summary>
    ''' dir_icon and ico are set only by the browse handler; btnCheck declares its own local ico,
    ''' which hides this field there.
    ''' </summary>
    Dim dir_icon As String 'variable para la carga del icono
    Dim ico As Icon
    Dim hIcon As IntPtr

    Private Sub btnExaminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExaminar.Click
        'validacion y selección del archivo ico
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' These are dialog settings that make the dialog itself reject missing files or
            ' folders, so this branch runs only when both are switched on.
            If (OpenFileDialog1.CheckFileExists And OpenFileDialog1.CheckPathExists) Then
                dir_icon = OpenFileDialog1.FileName
                txtIco.Text = dir_icon
                'Instanciando icono() ref. system.drawing
                ico = New Drawing.Icon(dir_icon)
                'asignando icono al control
                PictureBox1.Image = ico.ToBitmap()
            Else
            End If
        Else
        End If
    End Sub
    ''' <summary>
    ''' Show opens Dialog1 without waiting for it, so the close goes ahead while it appears.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dialog1.Show()
    End Sub
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        OpenFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        OpenFileDialog1.FileName = ""

        SaveFileDialog1.Filter = "Registry File|*.reg"
        ' With AddExtension on and the .reg filter, accepting the defaults saves ChangeIcon.reg on
        ' the Desktop.
        SaveFileDialog1.FileName = "ChangeIcon"
        SaveFileDialog1.AddExtension = True
        SaveFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop

    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
    'Elabora la escritura del registro
    Private Sub btnGen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGen.Click
        If (txtArch.Text = "" Or txtIco.Text = "") Then
            MsgBox("Error, campos vacíos", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Up to four characters pass, so "abc" and "abcd" are accepted while "abcde", "*" or
        ' ".abc" stop here.
        If (txtArch.Text.Length > 4 Or txtArch.Text.Contains("*") Or txtArch.Text.Contains(".")) Then
            MsgBox("Error en el tipo de archivo, " & vbCr & " No utilice * ni . y tiene que ser menor a 4", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        regTxt(txtArch.Text, txtIco.Text)
    End Sub
    'Genera el Registro basado en la info del usuario
    Private Sub regTxt(ByVal archType As String, ByVal iconfile As String)
        'Tipo de instruccion 
        'http://msdn.microsoft.com/en-us/library/windows/desktop/bb773942(v=vs.85).aspx

        'EJ:
        '**************************************************
        'Windows Registry Editor Version 5.00
        '
        '[HKEY_CLASSES_ROOT\.jira]
        '@="jira.Icon"
        '
        '[HKEY_CLASSES_ROOT\jira.Icon]
        '@=""
        '
        '[HKEY_CLASSES_ROOT\jira.Icon\DefaultIcon]
        '@="%SystemRoot%\\xxxxxxxxxxxxx\\jira.ico"
        '**************************************************

        iconfile = iconfile.Replace("C:\WINDOWS", "%SYSTEMROOT%") 'cambia el path de C:\windows por %SystemRoot%
        ' Worked example: C:\WINDOWS\a.ico becomes %SYSTEMROOT%\a.ico and then
        ' %SYSTEMROOT%\\a.ico. The replacement is case-sensitive, so C:\Windows\a.ico keeps its
        ' drive path.
        iconfile = iconfile.Replace("\", "\\") 'dobla los '\'

        Dim cmdRegEdit As String
        Dim objWriter As StreamWriter

        ' For archType "abc" this writes three keys: .abc whose default value is "abc.Icon", an
        ' abc.Icon key with an empty default, and abc.Icon\DefaultIcon holding the escaped icon
        ' path. Sections are separated by blank lines.
        cmdRegEdit = "Windows Registry Editor Version 5.00" & vbCrLf & vbCrLf & _
                     "[HKEY_CLASSES_ROOT\." & archType & "]" & vbCrLf & _
                     "@=" & Chr(34) & archType & ".Icon" & Chr(34) & vbCrLf & vbCrLf & _
                     "[HKEY_CLASSES_ROOT\" & archType & ".Icon]" & vbCrLf & _
                     "@=" & Chr(34) & Chr(34) & vbCrLf & vbCrLf & _
                     "[HKEY_CLASSES_ROOT\" & archType & ".Icon\DefaultIcon]" & vbCrLf & _
                     "@=" & Chr(34) & iconfile & Chr(34)

        ' If the save dialog is cancelled, the built text is discarded and no file is written.
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Passing False overwrites any existing file. Unicode (UTF-16 with a byte order mark) is
            ' the encoding regedit reads for version 5.00 files, so non-ASCII characters in the path stay.
            objWriter = New System.IO.StreamWriter(SaveFileDialog1.FileName, False, System.Text.Encoding.Unicode) ''Append try con (False)
            'Creacion del archivo: .reg
            For Each res As String In cmdRegEdit.Split({vbCrLf}, StringSplitOptions.None)
                ' Splitting on vbCrLf and then using WriteLine restores the same line breaks and
                ' adds one after the last line.
                objWriter.WriteLine(res)
                objWriter.Flush()
            Next

            objWriter.Close()
        End If
    End Sub
    Private Sub txtArch_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtArch.LostFocus
    End Sub

    Private Sub btnCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheck.Click
        Dim ico As Icon
        Dim path As String
        Dim appRegistry, extRegistry As RegistryKey 'registros

        PictureBox1.Image = PictureBox1.InitialImage 'resetea la imagen

        If txtArch.Text = "" Then
            MsgBox("Archivo nulo")
            Exit Sub
        End If
        Try
            ' A missing extension key returns Nothing, so the next line throws and the Catch below
            ' shows the prompt to set a new icon.
            extRegistry = My.Computer.Registry.ClassesRoot.OpenSubKey("." & txtArch.Text)
            ' The extension's default value names the second key, and its DefaultIcon subkey holds
            ' the icon path.
            appRegistry = My.Computer.Registry.ClassesRoot.OpenSubKey(extRegistry.GetValue("")).OpenSubKey("DefaultIcon")
            path = appRegistry.GetValue("") 'regresa el path

            ' A missing default value gives Nothing, which VB compares as equal to "", so that
            ' case also takes the Else branch.
            If path <> "" Then
                ' This reverses regTxt's substitution, but only for the exact uppercase
                ' %SYSTEMROOT% that regTxt writes.
                path = path.Replace("%SYSTEMROOT%", Environment.GetEnvironmentVariable("SystemRoot")) 'C:\WINDOWS                
                path = path.Replace("\\", "\") 'revierte los \

                txtIco.Text = path 'debug

                ' If the file is not there, the preview keeps the initial image reset above.
                If My.Computer.FileSystem.FileExists(path) Then 'si encuentra el archivo asigna la imagen
                    ico = New Drawing.Icon(path)
                    PictureBox1.Image = ico.ToBitmap()
                End If
            Else
                txtIco.Text = "Haga Click en Examinar (...)"

            End If

        Catch ex As Exception
            txtIco.Text = "Establecer un icono nuevo..."
        End Try

    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        ' Process.Start passes the address to the shell, which opens it in the default browser.
        System.Diagnostics.Process.Start("http://creativecommons.org/licenses/by-nc-sa/2.5/mx/")
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start("http://blog.example/")
    End Sub
End Class
