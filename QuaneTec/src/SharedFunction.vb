' Shared helpers for a Windows Forms application: decrypting connection strings kept in text files
' in the working directory, translating user-interface text, looking up and showing localized
' messages, and converting images to and from bytes. Translation relies on a naming rule: a
' control, grid column or tool strip item named prefix_key is touched only when its prefix is one
' of a fixed set. Its text then becomes the resource string for key, taken from a
' QuaneTec.*Resources set chosen by InterfaceLanguage. InterfaceLanguage therefore has to hold a
' mapped language before ChangeLanguage, ChangeLanguageGrid, ChangeToolStripLanguage,
' ChangeLanguageDriver or ChangeMessages runs. ConnectionString and ConnectionStringAccount both
' pass the first line of their file through Decrypt, and ShowMessageFunction resolves its key
' through ChangeMessages before showing frm_Msg. The image helpers find their default pictures
' under the folder captured in sProjectFloders when the module is first used.
Imports POSBuissnes
Imports System.Globalization
Imports System.Threading
Imports System.IO
Imports System.Management
Imports System.Runtime.InteropServices
Imports System.Runtime.CompilerServices
Imports System.Reflection
Imports System.Text
Imports System.Security.Cryptography


Module SharedFunction
    ''' <summary>
    ''' Holds the dialog created by ShowMessageFunction; each call replaces it with a new form, and
    ''' once that call returns the field still refers to a form that has already been disposed.
    ''' </summary>
    Public ofrm_Msg As frm_Msg
    Public dsSerialinformation As New DataSet
    ''' <summary>
    ''' Both DirectoryInfo fields are built once, when the module is first touched, from the working
    ''' directory at that moment; this one's FullName is the parent of that directory, the next
    ''' one's is the directory itself. Changing Environment.CurrentDirectory later does not move
    ''' them.
    ''' </summary>
    Public sProjectFlodersPath As New System.IO.DirectoryInfo(Path.Combine(Environment.CurrentDirectory, ".."))
    Public sProjectFloders As New System.IO.DirectoryInfo(Path.Combine(Environment.CurrentDirectory, "."))
    ''' <summary>
    ''' Decrypt sets this IV on every call, so text in CS.txt or CSAcc.txt decrypts only if it was
    ''' produced with the same IV and the key derived from cryptKey.
    ''' </summary>
    Private cryptIV() As Byte = {&H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0}
    ''' <summary>
    ''' Decrypt never uses these characters directly as key bytes: their UTF-8 bytes are hashed with
    ''' MD5 and the 16-byte digest becomes the TripleDES key.
    ''' </summary>
    Private cryptKey As String = "CRYPT_KEY_PLACEHOLDER"

    ''' <summary>
    ''' Reads only the first line of CS.txt and decrypts it. A missing or unreadable file raises
    ''' its exception to the caller. An empty file or a line that does not
    ''' decrypt gets "" from Decrypt.
    ''' </summary>
    Public ReadOnly Property ConnectionString As String
        Get
            Try
                ' The path is built from the working directory at call time, not from the
                ' executable's folder, so a changed working directory changes which CS.txt is
                ' opened.
                Dim reader As New StreamReader(Directory.GetCurrentDirectory + "\CS.txt")
                Dim Result As String = Decrypt(reader.ReadLine)
                reader.Close()
                Return Result

            Catch ex As Exception
                ' Throw with no argument rethrows the same exception with its original stack
                ' trace, so the caller sees the file error itself, such as FileNotFoundException.
                Throw
            End Try

        End Get
    End Property


    ''' <summary>
    ''' Turns Base64 text back into a UTF-8 string with TripleDES and returns "" instead of throwing
    ''' for every failure it meets: Nothing input, text that is not Base64, or data that does not
    ''' decrypt with this key and IV. Mode and padding are not set, so the provider defaults apply,
    ''' CBC with PKCS7 padding.
    ''' </summary>
    Function Decrypt(ByVal myText As String) As String
        Dim utf8 As New UTF8Encoding
        Dim tdes As New TripleDESCryptoServiceProvider
        Dim md5 As New MD5CryptoServiceProvider
        Dim inputBytes() As Byte
        Try
            ' An empty string returns at once; Nothing does not pass this test but throws on
            ' Length, reaches the Catch block and also ends as "".
            If myText.Length = 0 Then Return ""
            ' FromBase64String throws FormatException on any text that is not valid Base64, for
            ' example a line with a stray space-free symbol outside the alphabet, and the Catch
            ' maps that to "".
            inputBytes = Convert.FromBase64String(myText)
            ' MD5 always yields 16 bytes, a length TripleDES accepts as a two-part key; the hash
            ' is recomputed on every call rather than cached.
            tdes.Key = md5.ComputeHash(utf8.GetBytes(cryptKey))
            tdes.IV = cryptIV
            ' TransformFinalBlock decrypts the whole buffer in one call and strips the padding; a
            ' wrong key or corrupted text usually surfaces here as a CryptographicException about
            ' padding, which again returns "".
            Return utf8.GetString(tdes.CreateDecryptor().TransformFinalBlock( _
                inputBytes, 0, inputBytes.Length))
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Reads the first line of CSAcc.txt from the working directory and decrypts it like
    ''' ConnectionString. Any exception is caught and the getter then ends without a Return, so a
    ''' missing or unreadable file yields Nothing, while a line that does not decrypt yields "" from
    ''' Decrypt; callers see no error in either case.
    ''' </summary>
    Public ReadOnly Property ConnectionStringAccount As String
        Get
            Try
                Dim reader As New StreamReader(Directory.GetCurrentDirectory + "\CSAcc.txt")
                Dim Result As String = Decrypt(reader.ReadLine)
                reader.Close()
                Return Result
            Catch ex As Exception
            End Try

        End Get
    End Property
    ''' <summary>
    ''' Sets tooltips, not Text, on tool strip items named "Btn_key" or "btn_key", looking key up in
    ''' the resource set for InterfaceLanguage. Example: an item named "Btn_Save" gets ToolTipText =
    ''' rm.GetString("Save"), while an item named "tsSeparator1" has that whole name as its prefix
    ''' and is left alone.
    ''' </summary>
    Public Sub ChangeToolStripLanguage(ByVal ToolStrip As ToolStrip)

        Dim rm As Resources.ResourceManager
        ' Callers must have one of these nine languages selected. Otherwise rm stays Nothing and
        ' the first matching item raises NullReferenceException.
        If InterfaceLanguage = InterfaceArabic Then
            rm = New Resources.ResourceManager("QuaneTec.ArResources", System.Reflection.Assembly.GetExecutingAssembly())
        ElseIf InterfaceLanguage = InterfaceEnglish Then
            rm = New Resources.ResourceManager("QuaneTec.EnResources", System.Reflection.Assembly.GetExecutingAssembly())
        ElseIf InterfaceLanguage = InterfaceFrench Then
            rm = New Resources.ResourceManager("QuaneTec.FrResources", System.Reflection.Assembly.GetExecutingAssembly())
        ElseIf InterfaceLanguage = InterfaceDeutsch Then
            rm = New Resources.ResourceManager("QuaneTec.GermanResources", System.Reflection.Assembly.GetExecutingAssembly())
        ElseIf InterfaceLanguage = InterfaceRussi Then
            rm = New Resources.ResourceManager("QuaneTec.RussianResources", System.Reflection.Assembly.GetExecutingAssembly())
        ElseIf InterfaceLanguage = InterfaceUkrainian Then
            rm = New Resources.ResourceManager("QuaneTec.UkrainianResources", System.Reflection.Assembly.GetExecutingAssembly())
        ElseIf InterfaceLanguage = InterfaceTurkish Then
            rm = New Resources.ResourceManager("QuaneTec.TurkishResources", System.Reflection.Assembly.GetExecutingAssembly())
        ElseIf InterfaceLanguage = Interfacechineas Then
            rm = New Resources.ResourceManager("QuaneTec.chineasResources", System.Reflection.Assembly.GetExecutingAssembly())
        ElseIf InterfaceLanguage = InterfaceSpanish Then
            rm = New Resources.ResourceManager("QuaneTec.SpanishResources", System.Reflection.Assembly.GetExecutingAssembly())
        End If

        For i As Integer = 0 To ToolStrip.Items.Count - 1
            ' Split("_")(0) is the whole name when there is no underscore, so plain or empty names
            ' fall through the Select; a matching prefix with no second segment, such as an item
            ' named just "Btn", has no element 1 and raises IndexOutOfRangeException.
            Dim prefix As String = CType(ToolStrip.Items(i).Name.Split("_"), String())(0)

            Select Case prefix

                Case "Btn"
                    ' Only the second segment is the key, so "Btn_Save_New" looks up "Save".
                    ' GetString returns Nothing for a key absent from the resource set, and that
                    ' Nothing is what the item receives.
                    ToolStrip.Items(i).ToolTipText = rm.GetString(ToolStrip.Items(i).Name.Split("_")(1))

                Case "btn"
                    ToolStrip.Items(i).ToolTipText = rm.GetString(ToolStrip.Items(i).Name.Split("_")(1))

            End Select
        Next

    End Sub

    ''' <summary>
    ''' Translates the captions of a form and of controls nested a fixed number of levels below it,
    ''' using the prefix_key rule with the resource set for InterfaceLanguage. The walk is written
    ''' out level by level rather than recursively, so which controls are reached depends on the
    ''' exact container types at each level; anything nested deeper than a branch goes keeps its
    ''' designer text. The same nine-language precondition holds as in ChangeToolStripLanguage.
    ''' </summary>
    Public Sub ChangeLanguage(ByVal frm As Form)

        Dim rm As Resources.ResourceManager

        If InterfaceLanguage = InterfaceArabic Then
            rm = New Resources.ResourceManager("QuaneTec.ArResources", System.Reflection.Assembly.GetExecutingAssembly())
        ElseIf InterfaceLanguage = InterfaceEnglish Then
            rm = New Resources.ResourceManager("QuaneTec.EnResources", System.Reflection.Assembly.GetExecutingAssembly())
        ElseIf InterfaceLanguage = InterfaceFrench Then
            rm = New Resources.ResourceManager("QuaneTec.FrResources", System.Reflection.Assembly.GetExecutingAssembly())
        ElseIf InterfaceLanguage = InterfaceDeutsch Then
            rm = New Resources.ResourceManager("QuaneTec.GermanResources", System.Reflection.Assembly.GetExecutingAssembly())
        ElseIf InterfaceLanguage = InterfaceRussi Then
            rm = New Resources.ResourceManager("QuaneTec.RussianResources", System.Reflection.Assembly.GetExecutingAssembly())
        ElseIf InterfaceLanguage = InterfaceUkrainian Then
            rm = New Resources.ResourceManager("QuaneTec.UkrainianResources", System.Reflection.Assembly.GetExecutingAssembly())
        ElseIf InterfaceLanguage = InterfaceTurkish Then
            rm = New Resources.ResourceManager("QuaneTec.TurkishResources", System.Reflection.Assembly.GetExecutingAssembly())
        ElseIf InterfaceLanguage = Interfacechineas Then
            rm = New Resources.ResourceManager("QuaneTec.chineasResources", System.Reflection.Assembly.GetExecutingAssembly())
        ElseIf InterfaceLanguage = InterfaceSpanish Then
            rm = New Resources.ResourceManager("QuaneTec.SpanishResources", System.Reflection.Assembly.GetExecutingAssembly())
        End If

        ' Each top-level control gets two passes: first its children, when it is one of the listed
        ' container types or a UserControl, then its own caption by prefix in the Select that
        ' follows the End If below.
        For Each ctrl As Control In frm.Controls
            Dim c As Control


            If TypeOf ctrl Is MenuStrip Then

            End If
            ' DataGridView and Button are in this list, so their child controls are walked too; a
            ' child whose name is empty or has an unlisted prefix is skipped by every Select
            ' below.
            If TypeOf ctrl Is GroupBox Or TypeOf ctrl Is Panel Or TypeOf ctrl Is TabControl Or TypeOf ctrl Is DataGridView Or TypeOf ctrl Is Button Then

                For Each c In ctrl.Controls

                    ' A TabControl one level down is walked the deepest: each tab page s gets its
                    ' own caption, each child n of a page gets its caption, and when n is a
                    ' GroupBox or Panel its children m are translated before n itself. The
                    ' TabControl c keeps its own text.
                    If TypeOf c Is TabControl Then
                        For Each s As Control In c.Controls
                            Dim prefix As String = CType(s.Name.Split("_"), String())(0)


                            ' Tab pages are matched against the same prefixes as the levels below
                            ' except "ll", so a page named "ll_key" keeps its text here.
                            Select Case prefix

                                Case "lbl"

                                    s.Text = rm.GetString(s.Name.Split("_")(1))


                                Case "Btn"
                                    s.Text = rm.GetString(s.Name.Split("_")(1))

                                Case "btn"
                                    s.Text = rm.GetString(s.Name.Split("_")(1))

                                Case "CB"
                                    s.Text = rm.GetString(s.Name.Split("_")(1))
                                Case "cb"
                                    s.Text = rm.GetString(s.Name.Split("_")(1))

                                Case "RB"
                                    s.Text = rm.GetString(s.Name.Split("_")(1))
                                ' Example: a tab page named "TabP_General" gets Text =
                                ' rm.GetString("General").
                                Case "TabP"
                                    s.Text = rm.GetString(s.Name.Split("_")(1))
                                Case "GB"
                                    s.Text = rm.GetString(s.Name.Split("_")(1))

                            End Select

                            For Each n As Control In s.Controls
                                If TypeOf n Is GroupBox Or TypeOf n Is Panel Then
                                    For Each m As Control In n.Controls
                                        Dim innerPrefix As String = CType(m.Name.Split("_"), String())(0)


                                        ' m is the deepest level this method reaches, four levels
                                        ' below the form; a control placed inside m, such as a
                                        ' label in a GroupBox in a Panel on a tab page, keeps its
                                        ' designer text.
                                        Select Case innerPrefix

                                            Case "lbl"

                                                m.Text = rm.GetString(m.Name.Split("_")(1))

                                            Case "Btn"
                                                m.Text = rm.GetString(m.Name.Split("_")(1))

                                            Case "btn"
                                                m.Text = rm.GetString(m.Name.Split("_")(1))
                                            Case "CB"
                                                m.Text = rm.GetString(m.Name.Split("_")(1))
                                            Case "cb"
                                                m.Text = rm.GetString(m.Name.Split("_")(1))
                                            Case "ll"
                                                m.Text = rm.GetString(m.Name.Split("_")(1))
                                            Case "RB"
                                                m.Text = rm.GetString(m.Name.Split("_")(1))
                                            Case "TabP"
                                                m.Text = rm.GetString(m.Name.Split("_")(1))
                                            Case "GB"

                                                m.Text = rm.GetString(m.Name.Split("_")(1))
                                        End Select
                                    Next
                                End If

                                ' n is translated after its own children, so a GroupBox named
                                ' "GB_Address" on a tab page receives its caption here once its
                                ' labels and buttons are done.
                                Dim childPrefix As String = CType(n.Name.Split("_"), String())(0)


                                Select Case childPrefix

                                    Case "lbl"

                                        n.Text = rm.GetString(n.Name.Split("_")(1))

                                    Case "Btn"
                                        n.Text = rm.GetString(n.Name.Split("_")(1))

                                    Case "btn"
                                        n.Text = rm.GetString(n.Name.Split("_")(1))
                                    Case "CB"
                                        n.Text = rm.GetString(n.Name.Split("_")(1))
                                    Case "cb"
                                        n.Text = rm.GetString(n.Name.Split("_")(1))
                                    Case "ll"
                                        n.Text = rm.GetString(n.Name.Split("_")(1))
                                    Case "RB"
                                        n.Text = rm.GetString(n.Name.Split("_")(1))
                                    Case "TabP"
                                        n.Text = rm.GetString(n.Name.Split("_")(1))
                                    Case "GB"
                                        n.Text = rm.GetString(n.Name.Split("_")(1))
                                End Select

                            Next
                        Next

                    ElseIf TypeOf c Is GroupBox Then
                        ' A GroupBox one level down gets only its direct children translated; the
                        ' GroupBox itself and anything inside a container nested in it stay as
                        ' designed.
                        For Each s As Control In c.Controls
                            Dim prefix As String = CType(s.Name.Split("_"), String())(0)


                            Select Case prefix

                                Case "lbl"

                                    s.Text = rm.GetString(s.Name.Split("_")(1))

                                Case "Btn"
                                    s.Text = rm.GetString(s.Name.Split("_")(1))

                                Case "btn"
                                    s.Text = rm.GetString(s.Name.Split("_")(1))
                                Case "CB"
                                    s.Text = rm.GetString(s.Name.Split("_")(1))
                                Case "cb"
                                    s.Text = rm.GetString(s.Name.Split("_")(1))
                                Case "ll"
                                    s.Text = rm.GetString(s.Name.Split("_")(1))
                                Case "RB"
                                    s.Text = rm.GetString(s.Name.Split("_")(1))
                                Case "TabP"
                                    s.Text = rm.GetString(s.Name.Split("_")(1))
                                Case "GB"

                                    s.Text = rm.GetString(s.Name.Split("_")(1))
                            End Select
                        Next


                    ElseIf TypeOf c Is Panel Then

                        ' Inside a Panel, container children (TabPage, Panel, GroupBox,
                        ' TabControl) are not translated themselves, only their direct children
                        ' are; every other child is translated by its own prefix in the Else
                        ' branch.
                        For Each s As Control In c.Controls

                            ' A TabControl child counts as a container here, so its tab pages are
                            ' matched through their "TabP_" names in the loop below, but the
                            ' controls placed on those pages are not reached.
                            If TypeOf s Is TabPage Or TypeOf s Is Panel Or TypeOf s Is GroupBox Or TypeOf s Is TabControl Then

                                For Each n As Control In s.Controls
                                    Dim prefix As String = CType(n.Name.Split("_"), String())(0)


                                    Select Case prefix

                                        Case "lbl"

                                            n.Text = rm.GetString(n.Name.Split("_")(1))

                                        Case "Btn"
                                            n.Text = rm.GetString(n.Name.Split("_")(1))

                                        Case "btn"
                                            n.Text = rm.GetString(n.Name.Split("_")(1))
                                        Case "CB"
                                            n.Text = rm.GetString(n.Name.Split("_")(1))
                                        Case "cb"
                                            n.Text = rm.GetString(n.Name.Split("_")(1))
                                        Case "ll"
                                            n.Text = rm.GetString(n.Name.Split("_")(1))
                                        Case "RB"
                                            n.Text = rm.GetString(n.Name.Split("_")(1))
                                        Case "TabP"
                                            n.Text = rm.GetString(n.Name.Split("_")(1))
                                        Case "GB"

                                            n.Text = rm.GetString(n.Name.Split("_")(1))
                                    End Select
                                Next
                            Else
                                Dim prefix As String = CType(s.Name.Split("_"), String())(0)


                                Select Case prefix

                                    Case "lbl"

                                        s.Text = rm.GetString(s.Name.Split("_")(1))

                                    Case "Btn"
                                        s.Text = rm.GetString(s.Name.Split("_")(1))

                                    Case "btn"
                                        s.Text = rm.GetString(s.Name.Split("_")(1))
                                    Case "CB"
                                        s.Text = rm.GetString(s.Name.Split("_")(1))
                                    Case "cb"
                                        s.Text = rm.GetString(s.Name.Split("_")(1))
                                    Case "ll"
                                        s.Text = rm.GetString(s.Name.Split("_")(1))
                                    Case "RB"
                                        s.Text = rm.GetString(s.Name.Split("_")(1))
                                    Case "TabP"
                                        s.Text = rm.GetString(s.Name.Split("_")(1))
                                    Case "GB"
                                        s.Text = rm.GetString(s.Name.Split("_")(1))

                                End Select
                            End If


                        Next


                    ElseIf TypeOf c Is UserControl Then

                        ' A UserControl nested inside a top-level container is handled exactly
                        ' like the Panel case above: a further level is reached only through a
                        ' container child, and the UserControl's own caption is left alone.
                        For Each s As Control In c.Controls

                            If TypeOf s Is TabPage Or TypeOf s Is Panel Or TypeOf s Is GroupBox Or TypeOf s Is TabControl Then

                                For Each n As Control In s.Controls
                                    Dim prefix As String = CType(n.Name.Split("_"), String())(0)


                                    Select Case prefix

                                        Case "lbl"

                                            n.Text = rm.GetString(n.Name.Split("_")(1))

                                        Case "Btn"
                                            n.Text = rm.GetString(n.Name.Split("_")(1))

                                        Case "btn"
                                            n.Text = rm.GetString(n.Name.Split("_")(1))
                                        Case "CB"
                                            n.Text = rm.GetString(n.Name.Split("_")(1))
                                        Case "cb"
                                            n.Text = rm.GetString(n.Name.Split("_")(1))
                                        Case "ll"
                                            n.Text = rm.GetString(n.Name.Split("_")(1))
                                        Case "RB"
                                            n.Text = rm.GetString(n.Name.Split("_")(1))
                                        Case "TabP"
                                            n.Text = rm.GetString(n.Name.Split("_")(1))
                                        Case "GB"

                                            n.Text = rm.GetString(n.Name.Split("_")(1))
                                    End Select
                                Next
                            Else
                                Dim prefix As String = CType(s.Name.Split("_"), String())(0)


                                Select Case prefix

                                    Case "lbl"

                                        s.Text = rm.GetString(s.Name.Split("_")(1))

                                    Case "Btn"
                                        s.Text = rm.GetString(s.Name.Split("_")(1))

                                    Case "btn"
                                        s.Text = rm.GetString(s.Name.Split("_")(1))
                                    Case "CB"
                                        s.Text = rm.GetString(s.Name.Split("_")(1))
                                    Case "cb"
                                        s.Text = rm.GetString(s.Name.Split("_")(1))
                                    Case "ll"
                                        s.Text = rm.GetString(s.Name.Split("_")(1))
                                    Case "RB"
                                        s.Text = rm.GetString(s.Name.Split("_")(1))
                                    Case "TabP"
                                        s.Text = rm.GetString(s.Name.Split("_")(1))
                                    Case "GB"
                                        s.Text = rm.GetString(s.Name.Split("_")(1))

                                End Select
                            End If


                        Next

                    Else
                        ' Any other child of the top-level container, such as a label or button
                        ' placed directly in it, is translated by its own prefix. Example: a Panel
                        ' holding "btn_Close" sets that button's Text to rm.GetString("Close").
                        Dim prefix As String = CType(c.Name.Split("_"), String())(0)


                        Select Case prefix

                            Case "lbl"

                                c.Text = rm.GetString(c.Name.Split("_")(1))

                            Case "Btn"
                                c.Text = rm.GetString(c.Name.Split("_")(1))

                            Case "btn"
                                c.Text = rm.GetString(c.Name.Split("_")(1))
                            Case "CB"
                                c.Text = rm.GetString(c.Name.Split("_")(1))
                            Case "cb"
                                c.Text = rm.GetString(c.Name.Split("_")(1))
                            Case "ll"
                                c.Text = rm.GetString(c.Name.Split("_")(1))
                            Case "RB"
                                c.Text = rm.GetString(c.Name.Split("_")(1))
                            Case "TabP"
                                c.Text = rm.GetString(c.Name.Split("_")(1))
                            Case "GB"
                                c.Text = rm.GetString(c.Name.Split("_")(1))

                        End Select

                    End If

                Next

            ElseIf TypeOf ctrl Is UserControl Then

                ' A UserControl placed directly on the form is walked two levels: container
                ' children pass their own children through the prefix table, and other children,
                ' such as "lbl_Title", are translated directly in the Else branch.
                ' ChangeLanguageUserControl uses the same shape but has no Else branch.
                For Each c In ctrl.Controls
                    If TypeOf c Is TabPage Or TypeOf c Is Panel Or TypeOf c Is GroupBox Or TypeOf c Is TabControl Then
                        For Each n As Control In c.Controls
                            Dim prefix As String = CType(n.Name.Split("_"), String())(0)


                            Select Case prefix

                                Case "lbl"

                                    n.Text = rm.GetString(n.Name.Split("_")(1))

                                Case "Btn"
                                    n.Text = rm.GetString(n.Name.Split("_")(1))

                                Case "btn"
                                    n.Text = rm.GetString(n.Name.Split("_")(1))
                                Case "CB"
                                    n.Text = rm.GetString(n.Name.Split("_")(1))
                                Case "cb"
                                    n.Text = rm.GetString(n.Name.Split("_")(1))
                                Case "ll"
                                    n.Text = rm.GetString(n.Name.Split("_")(1))
                                Case "RB"
                                    n.Text = rm.GetString(n.Name.Split("_")(1))
                                Case "TabP"
                                    n.Text = rm.GetString(n.Name.Split("_")(1))
                                Case "GB"

                                    n.Text = rm.GetString(n.Name.Split("_")(1))
                            End Select
                        Next
                    Else

                        Dim prefix As String = CType(c.Name.Split("_"), String())(0)


                        Select Case prefix

                            Case "lbl"

                                c.Text = rm.GetString(c.Name.Split("_")(1))

                            Case "Btn"
                                c.Text = rm.GetString(c.Name.Split("_")(1))

                            Case "btn"
                                c.Text = rm.GetString(c.Name.Split("_")(1))
                            Case "CB"
                                c.Text = rm.GetString(c.Name.Split("_")(1))
                            Case "cb"
                                c.Text = rm.GetString(c.Name.Split("_")(1))
                            Case "ll"
                                c.Text = rm.GetString(c.Name.Split("_")(1))
                            Case "RB"
                                c.Text = rm.GetString(c.Name.Split("_")(1))
                            Case "TabP"
                                c.Text = rm.GetString(c.Name.Split("_")(1))
                            Case "GB"
                                c.Text = rm.GetString(c.Name.Split("_")(1))
                        End Select
                    End If
                Next
            End If

            ''''''''''Start chang control with no parent ControlBox ''''''''''''''
            Dim ctrlPrefix As String = CType(ctrl.Name.Split("_"), String())(0)


            ' This runs for every top-level control whatever its type, after its children, so a
            ' top-level "GB_Totals" box or "btn_Save" button receives its own caption here. The
            ' extra "frm" case covers a child control whose name starts with "frm_".
            Select Case ctrlPrefix

                Case "lbl"
                    ctrl.Text = rm.GetString(ctrl.Name.Split("_")(1))

                Case "Btn"
                    ctrl.Text = rm.GetString(ctrl.Name.Split("_")(1))

                Case "btn"
                    ctrl.Text = rm.GetString(ctrl.Name.Split("_")(1))
                Case "CB"
                    ctrl.Text = rm.GetString(ctrl.Name.Split("_")(1))
                Case "cb"
                    ctrl.Text = rm.GetString(ctrl.Name.Split("_")(1))
                Case "ll"
                    ctrl.Text = rm.GetString(ctrl.Name.Split("_")(1))
                Case "RB"
                    ctrl.Text = rm.GetString(ctrl.Name.Split("_")(1))
                Case "TabP"
                    ctrl.Text = rm.GetString(ctrl.Name.Split("_")(1))
                Case "GB"
                    ctrl.Text = rm.GetString(ctrl.Name.Split("_")(1))
                Case "frm"
                    ctrl.Text = rm.GetString(ctrl.Name.Split("_")(1))

            End Select
            ''''''''''End chang control with no parent ControlBox '''''''''''''



        Next

        ' The form title is set last and accepts both "frm_" and "Frm_": a form named
        ' "frm_Customers" gets Text = rm.GetString("Customers"). A form with any other prefix
        ' keeps its title.
        Dim formPrefix As String = CType(frm.Name.Split("_"), String())(0)

        Select Case formPrefix

            Case "frm"
                frm.Text = rm.GetString(frm.Name.Split("_")(1))
            Case "Frm"
                frm.Text = rm.GetString(frm.Name.Split("_")(1))

        End Select

    End Sub

    ''' <summary>
    ''' Sets the header text of columns named "Col_key" or "col_key"; other columns keep their
    ''' headers. Only nine languages are mapped, so the same precondition on InterfaceLanguage
    ''' applies as in ChangeToolStripLanguage.
    ''' </summary>
    Public Sub ChangeLanguageGrid(ByRef Gv As DataGridView)
        Dim rm As Resources.ResourceManager

        If InterfaceLanguage = InterfaceArabic Then
            rm = New Resources.ResourceManager("QuaneTec.ArResources", System.Reflection.Assembly.GetExecutingAssembly())

        ElseIf InterfaceLanguage = InterfaceEnglish Then
            rm = New Resources.ResourceManager("QuaneTec.EnResources", System.Reflection.Assembly.GetExecutingAssembly())

        ElseIf InterfaceLanguage = InterfaceFrench Then
            rm = New Resources.ResourceManager("QuaneTec.FrResources", System.Reflection.Assembly.GetExecutingAssembly())

        ElseIf InterfaceLanguage = InterfaceDeutsch Then
            rm = New Resources.ResourceManager("QuaneTec.GermanResources", System.Reflection.Assembly.GetExecutingAssembly())

        ElseIf InterfaceLanguage = InterfaceRussi Then
            rm = New Resources.ResourceManager("QuaneTec.RussianResources", System.Reflection.Assembly.GetExecutingAssembly())

        ElseIf InterfaceLanguage = InterfaceUkrainian Then
            rm = New Resources.ResourceManager("QuaneTec.UkrainianResources", System.Reflection.Assembly.GetExecutingAssembly())
        ElseIf InterfaceLanguage = InterfaceTurkish Then
            rm = New Resources.ResourceManager("QuaneTec.TurkishResources", System.Reflection.Assembly.GetExecutingAssembly())
        ElseIf InterfaceLanguage = Interfacechineas Then
            rm = New Resources.ResourceManager("QuaneTec.chineasResources", System.Reflection.Assembly.GetExecutingAssembly())
        ElseIf InterfaceLanguage = InterfaceSpanish Then
            rm = New Resources.ResourceManager("QuaneTec.SpanishResources", System.Reflection.Assembly.GetExecutingAssembly())
        End If
        ' The column's Name drives the lookup, not its HeaderText or DataPropertyName: "Col_Price"
        ' takes its header from rm.GetString("Price"). A column named just "Col" has no second
        ' segment and raises IndexOutOfRangeException.
        For i As Integer = 0 To Gv.Columns.Count - 1
            Dim prefix As String = CType(Gv.Columns(i).Name.Split("_"), String())(0)

            Select Case prefix

                Case "Col"
                    Gv.Columns(i).HeaderText = rm.GetString(Gv.Columns(i).Name.Split("_")(1))

                Case "col"
                    Gv.Columns(i).HeaderText = rm.GetString(Gv.Columns(i).Name.Split("_")(1))

            End Select

        Next

    End Sub
    ''' <summary>
    ''' Sets only the current thread's CurrentUICulture, which decides which localized resources the
    ''' runtime loads for this thread; CurrentCulture, and with it number and date formatting, is
    ''' left untouched.
    ''' </summary>
    Public Sub ChangeLayoutLanguage()

        Dim dtLanguage As Data.DataTable
        If InterfaceLanguage = InterfaceArabic Then
            ' Arabic and the empty-table fallback below both build the culture from the numeric
            ' identifier 1 rather than from a culture name.
            Thread.CurrentThread.CurrentUICulture = New CultureInfo(1)
        ElseIf InterfaceLanguage = InterfaceEnglish Then
            Thread.CurrentThread.CurrentUICulture = New CultureInfo("en")
        ElseIf InterfaceLanguage <> InterfaceEnglish AndAlso InterfaceLanguage <> InterfaceArabic Then
            dtLanguage = User.GetAll_Language()
            ' Any row in the returned table selects the "en" culture; an empty table selects the
            ' same culture as Arabic.
            If dtLanguage.Rows.Count > 0 Then
                Thread.CurrentThread.CurrentUICulture = New CultureInfo("en")
            Else
                Thread.CurrentThread.CurrentUICulture = New CultureInfo(1)
            End If

        End If

    End Sub


    ''' <summary>
    ''' Chooses the resource set from Lang rather than InterfaceLanguage; for example, Lang "Fr"
    ''' gives "QuaneTec.FrResources". Only the children of containers directly inside the user control
    ''' are translated. Its other direct children, and the containers' own captions, are not.
    ''' </summary>
    Public Sub ChangeLanguageUserControl(ByVal UscCtrl As UserControl, ByVal Lang As String)

        Dim rm As Resources.ResourceManager

        ' The base name is built by concatenation, so Lang must match one of the prefixes this
        ' module uses exactly, such as "Ar", "En", "Fr", "German", "Russian", "Ukrainian",
        ' "Turkish", "chineas" or "Spanish". For any other value the ResourceManager is still
        ' created without error, but the first GetString raises MissingManifestResourceException.
        rm = New Resources.ResourceManager("QuaneTec." & Lang & "Resources", System.Reflection.Assembly.GetExecutingAssembly())


        For Each Ctrl As Control In UscCtrl.Controls
            ' InterfaceLanguage plays no part here. A TabControl's children are its tab pages, so
            ' for a TabControl only the "TabP_" captions change, not the controls placed on the
            ' pages.
            If TypeOf Ctrl Is TabPage Or TypeOf Ctrl Is Panel Or TypeOf Ctrl Is GroupBox Or TypeOf Ctrl Is TabControl Then
                For Each c As Control In Ctrl.Controls
                    Dim prefix As String = CType(c.Name.Split("_"), String())(0)


                    Select Case prefix

                        Case "lbl"

                            c.Text = rm.GetString(c.Name.Split("_")(1))

                        Case "Btn"
                            c.Text = rm.GetString(c.Name.Split("_")(1))

                        Case "btn"
                            c.Text = rm.GetString(c.Name.Split("_")(1))
                        Case "CB"
                            c.Text = rm.GetString(c.Name.Split("_")(1))
                        Case "cb"
                            c.Text = rm.GetString(c.Name.Split("_")(1))
                        Case "ll"
                            c.Text = rm.GetString(c.Name.Split("_")(1))
                        Case "RB"
                            c.Text = rm.GetString(c.Name.Split("_")(1))
                        Case "TabP"
                            c.Text = rm.GetString(c.Name.Split("_")(1))
                        Case "GB"

                            c.Text = rm.GetString(c.Name.Split("_")(1))
                    End Select
                Next

            End If
        Next

    End Sub


    ''' <summary>
    ''' Returns the text stored under the key Info in the *MessagesResources set for
    ''' InterfaceLanguage, or Nothing when the key is missing. With no declared return type the
    ''' function returns Object, and Info is converted to String for the lookup. Eight languages are
    ''' mapped; Interfacechineas has no branch, so with that or any other value rm stays Nothing and
    ''' the lookup raises NullReferenceException.
    ''' </summary>
    Public Function ChangeMessages(ByVal Info As Object)

        Dim rm As Resources.ResourceManager
        Dim Messages As [String]
        If InterfaceLanguage = InterfaceArabic Then
            rm = New Resources.ResourceManager("QuaneTec.ArMessagesResources", System.Reflection.Assembly.GetExecutingAssembly())
        ElseIf InterfaceLanguage = InterfaceEnglish Then
            rm = New Resources.ResourceManager("QuaneTec.EnMessagesResources", System.Reflection.Assembly.GetExecutingAssembly())
        ElseIf InterfaceLanguage = InterfaceFrench Then
            rm = New Resources.ResourceManager("QuaneTec.FrMessagesResources", System.Reflection.Assembly.GetExecutingAssembly())
        ElseIf InterfaceLanguage = InterfaceDeutsch Then
            rm = New Resources.ResourceManager("QuaneTec.GermanMessagesResources", System.Reflection.Assembly.GetExecutingAssembly())
        ElseIf InterfaceLanguage = InterfaceRussi Then
            rm = New Resources.ResourceManager("QuaneTec.RussianMessagesResources", System.Reflection.Assembly.GetExecutingAssembly())
        ElseIf InterfaceLanguage = InterfaceUkrainian Then
            rm = New Resources.ResourceManager("QuaneTec.UkrainianMessagesResources", System.Reflection.Assembly.GetExecutingAssembly())
        ElseIf InterfaceLanguage = InterfaceTurkish Then
            rm = New Resources.ResourceManager("QuaneTec.TurkishMessagesResources", System.Reflection.Assembly.GetExecutingAssembly())
        ElseIf InterfaceLanguage = InterfaceSpanish Then
            rm = New Resources.ResourceManager("QuaneTec.SpanishMessagesResources", System.Reflection.Assembly.GetExecutingAssembly())
        End If

        Messages = rm.GetString(Info)

        Return Messages

    End Function




    ''' <summary>
    ''' Four outcome codes: Successfully is the only positive value, Failed is zero, and the two
    ''' duplicate outcomes are kept apart as -1 and -2 instead of being folded into Failed.
    ''' </summary>
    Enum ResultExecuteQuery As Integer
        Duplicate = -1
        DuplicateEnDesc = -2
        Failed = 0
        Successfully = 1
    End Enum


    ''' <summary>
    ''' Traced output: DerOver.add(10, 100) first calls the base add with 120 and 100, which prints
    ''' "Function Inside Base Class" and returns 220. The derived method prints 220 and "Function
    ''' Inside Derived Class", then returns 110, which Main prints. Console.Read then blocks until
    ''' input arrives before Main ends.
    ''' </summary>
    Sub Main()

        Dim b1 As New DerOver()
        Console.WriteLine(b1.add(10, 100))
        Console.Read()

    End Sub

    Class Over

        ''' <summary>
        ''' add has no declared return type, so the sum comes back boxed as Object; Overridable lets
        ''' DerOver replace this body while still reaching it through MyBase.
        ''' </summary>
        Public Overridable Function add(ByVal x As Integer, ByVal y As Integer)

            Console.WriteLine("Function Inside Base Class")
            Return (x + y)

        End Function
    End Class
    Class DerOver

        Inherits Over

        ''' <summary>
        ''' MyBase.add always runs the Over version with the fixed arguments 120 and 100, whatever x
        ''' and y are; its result is only printed, and this method returns x + y on its own.
        ''' </summary>
        Public Overrides Function add(ByVal x As Integer, ByVal y As Integer)
            Console.WriteLine(MyBase.add(120, 100))
            Console.WriteLine("Function Inside Derived Class")
            Return (x + y)


        End Function
    End Class

    ''' <summary>
    ''' Turns a byte array passed as Object into an Image and returns Nothing for any failure: a
    ''' value that is not a Byte() such as DBNull, Nothing (which fails on bin.Length), or bytes
    ''' that do not form an image GDI+ can read.
    ''' </summary>
    Public Function ConvertByteImageToImage(ByVal BinaryImage As Object) As Image

        Try
            Dim bin As Byte() = CType(BinaryImage, Byte())
            Using memStream As New MemoryStream(bin, 0, bin.Length)

                memStream.Write(bin, 0, bin.Length)


                ' The stream given to Image.FromStream is deliberately not disposed, because GDI+
                ' keeps reading from it for the whole life of the image and later drawing or
                ' saving can fail once it is closed. True asks GDI+ to apply any color-management
                ' data embedded in the image.
                Dim imgResult As Image = Image.FromStream(New MemoryStream(bin, 0, bin.Length), True)
                memStream.Close()
                memStream.Dispose()
                Return imgResult

            End Using

        Catch ex As Exception
            Return Nothing
        Finally


        End Try

    End Function
    ''' <summary>
    ''' Returns the raw bytes of an image file and writes nothing. An empty path, and also Nothing
    ''' because VB compares Nothing as equal to "", falls back to Images\Car\Unknown.jpg under
    ''' sProjectFloders. Leading and trailing spaces are trimmed before reading, so " C:\a.jpg "
    ''' reads C:\a.jpg. The return type is undeclared, so the Byte() array comes back as Object.
    ''' </summary>
    Public Function saveImg(ByVal sImagePath As String)
        Dim fData As Byte()
        Dim sFullPath As String
        If sImagePath = "" Then

            sImagePath = sProjectFloders.FullName & "\Images\Car\" & "Unknown.jpg"
            sFullPath = LTrim(RTrim(sImagePath))


        Else
            sFullPath = LTrim(RTrim(sImagePath))
        End If
        fData = ReadFile(sFullPath)
        Return fData
    End Function
    ''' <summary>
    ''' Each call opens the file again and returns a new Bitmap that keeps unknown_car.jpg open
    ''' until the Bitmap is disposed. This default lives directly under Images, not under Images\Car
    ''' as saveImg's default does.
    ''' </summary>
    Public Function imgEmptyImage() As Image
        Return New Bitmap(sProjectFloders.FullName & "\Images\" & "unknown_car.jpg")

    End Function
    ''' <summary>
    ''' Reads a whole file into memory for saveImg. Errors are not caught here: a missing file fails
    ''' already at fInfo.Length with FileNotFoundException and the exception reaches saveImg's
    ''' caller.
    ''' </summary>
    Private Function ReadFile(ByVal sPath As String) As Byte()
        ' Initialize byte array with a null value initially.
        Dim data As Byte() = Nothing

        ' Use FileInfo object to get file size.
        Dim fInfo As New FileInfo(sPath)
        ' The length is converted with CInt before reading, so files up to Int32.MaxValue bytes
        ' are read whole; a file of 2 GB or more makes CInt throw OverflowException.
        Dim numBytes As Long = fInfo.Length

        ' Open FileStream to read file
        Dim fStream As New FileStream(sPath, FileMode.Open, FileAccess.Read)

        ' Use BinaryReader to read file stream into byte array.
        Dim br As New BinaryReader(fStream)

        ' When you use BinaryReader, you need to supply number of bytes 
        ' to read from file. In this case we want to read entire file. 
        ' So supply numBytes as an integer to ReadBytes() method.
        data = br.ReadBytes(CInt(numBytes))

        ' Closing the FileStream releases the file handle; the BinaryReader only wraps this same
        ' stream, so it holds no handle of its own.
        fStream.Close()
        ' Return the array to the caller.
        Return data
    End Function
    ''' <summary>
    ''' Always encodes as GIF, whatever format the image came from, so a photo is reduced to a
    ''' palette of at most 256 colors and loses detail; ToArray returns a copy of the encoded bytes.
    ''' </summary>
    Public Function imageToByteArray(imageIn As Image) As Byte()
        Dim ms As New MemoryStream()
        imageIn.Save(ms, System.Drawing.Imaging.ImageFormat.Gif)
        Return ms.ToArray()
    End Function
    ''' <summary>
    ''' TextMessage is a message key, not display text: ChangeMessages resolves it for
    ''' InterfaceLanguage and frm_Msg shows the result. ShowDialog blocks until the dialog closes
    ''' and Dispose then frees it, so the caller continues only after the user has dismissed the
    ''' message.
    ''' </summary>
    Public Sub ShowMessageFunction(ByVal TextMessage)

        ofrm_Msg = New frm_Msg(ChangeMessages(TextMessage), False, 0)

        ofrm_Msg.ShowDialog()
        ofrm_Msg.Dispose()

    End Sub

    ''' <summary>
    ''' Returns True when Num, printed with the invariant culture so the separator is always ".",
    ''' has three or more digits after the point. Examples: 12.5 prints as "12.5", one digit, False;
    ''' 1.234 has three digits, True; 7 prints as "7" with no point, False. The invariant culture
    ''' keeps a comma culture from hiding the point.
    ''' </summary>
    Public Function CheckFloatDigits(ByVal Num As Double, ByVal e As KeyEventArgs) As Boolean
        Dim Digits As Integer
        Dim Str As String = Num.ToString(CultureInfo.InvariantCulture)
        'find point
        Dim pointIndex As Integer = Str.IndexOf(".")


        'if no point,cannot more 2 digits
        If (pointIndex = -1) Then
            Digits = 0
            Return False

        End If
        'get the digi
        Digits = Str.Substring(pointIndex + 1).Length

        ' Zero, one or two decimal digits give False, so True means Num carries more than two
        ' decimal places.
        If (Digits < 3) Then
            Return (False)
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Same naming rule and two-pass walk as ChangeLanguage, with a different reach. Seven
    ''' languages are mapped: Interfacechineas and InterfaceSpanish have no branch, so with those rm
    ''' stays Nothing and the first matching control raises NullReferenceException. A UserControl on
    ''' the form gets no child walk, a UserControl inside a top-level container is translated only
    ''' by its own prefix, and a GroupBox inside a top-level container is walked like a Panel.
    ''' </summary>
    Public Sub ChangeLanguageDriver(ByVal frm As Form)

        Dim rm As Resources.ResourceManager

        If InterfaceLanguage = InterfaceArabic Then
            rm = New Resources.ResourceManager("QuaneTec.ArResources", System.Reflection.Assembly.GetExecutingAssembly())
        ElseIf InterfaceLanguage = InterfaceEnglish Then
            rm = New Resources.ResourceManager("QuaneTec.EnResources", System.Reflection.Assembly.GetExecutingAssembly())
        ElseIf InterfaceLanguage = InterfaceFrench Then
            rm = New Resources.ResourceManager("QuaneTec.FrResources", System.Reflection.Assembly.GetExecutingAssembly())
        ElseIf InterfaceLanguage = InterfaceDeutsch Then
            rm = New Resources.ResourceManager("QuaneTec.GermanResources", System.Reflection.Assembly.GetExecutingAssembly())
        ElseIf InterfaceLanguage = InterfaceRussi Then
            rm = New Resources.ResourceManager("QuaneTec.RussianResources", System.Reflection.Assembly.GetExecutingAssembly())
        ElseIf InterfaceLanguage = InterfaceUkrainian Then
            rm = New Resources.ResourceManager("QuaneTec.UkrainianResources", System.Reflection.Assembly.GetExecutingAssembly())
        ElseIf InterfaceLanguage = InterfaceTurkish Then
            rm = New Resources.ResourceManager("QuaneTec.TurkishResources", System.Reflection.Assembly.GetExecutingAssembly())
        End If

        For Each ctrl As Control In frm.Controls
            Dim c As Control

            If TypeOf ctrl Is MenuStrip Then

            End If
            If TypeOf ctrl Is GroupBox Or TypeOf ctrl Is Panel Or TypeOf ctrl Is TabControl Or TypeOf ctrl Is DataGridView Or TypeOf ctrl Is Button Then

                For Each c In ctrl.Controls

                    ' Tab pages here are matched with the "ll" case as well, unlike the tab-page
                    ' list in ChangeLanguage.
                    If TypeOf c Is TabControl Then
                        For Each s As Control In c.Controls
                            Dim prefix As String = CType(s.Name.Split("_"), String())(0)


                            Select Case prefix

                                Case "lbl"

                                    s.Text = rm.GetString(s.Name.Split("_")(1))


                                Case "Btn"
                                    s.Text = rm.GetString(s.Name.Split("_")(1))

                                Case "btn"
                                    s.Text = rm.GetString(s.Name.Split("_")(1))

                                Case "CB"
                                    s.Text = rm.GetString(s.Name.Split("_")(1))
                                Case "cb"
                                    s.Text = rm.GetString(s.Name.Split("_")(1))

                                Case "ll"
                                    s.Text = rm.GetString(s.Name.Split("_")(1))
                                Case "RB"
                                    s.Text = rm.GetString(s.Name.Split("_")(1))
                                Case "TabP"
                                    s.Text = rm.GetString(s.Name.Split("_")(1))
                                Case "GB"
                                    s.Text = rm.GetString(s.Name.Split("_")(1))

                            End Select

                            ' As in ChangeLanguage, a GroupBox or Panel on a tab page has its
                            ' children translated first, then its own caption through childPrefix
                            ' below.
                            For Each n As Control In s.Controls
                                If TypeOf n Is GroupBox Or TypeOf n Is Panel Then
                                    For Each m As Control In n.Controls
                                        Dim innerPrefix As String = CType(m.Name.Split("_"), String())(0)


                                        Select Case innerPrefix

                                            Case "lbl"

                                                m.Text = rm.GetString(m.Name.Split("_")(1))

                                            Case "Btn"
                                                m.Text = rm.GetString(m.Name.Split("_")(1))

                                            Case "btn"
                                                m.Text = rm.GetString(m.Name.Split("_")(1))
                                            Case "CB"
                                                m.Text = rm.GetString(m.Name.Split("_")(1))
                                            Case "cb"
                                                m.Text = rm.GetString(m.Name.Split("_")(1))
                                            Case "ll"
                                                m.Text = rm.GetString(m.Name.Split("_")(1))
                                            Case "RB"
                                                m.Text = rm.GetString(m.Name.Split("_")(1))
                                            Case "TabP"
                                                m.Text = rm.GetString(m.Name.Split("_")(1))
                                            Case "GB"

                                                m.Text = rm.GetString(m.Name.Split("_")(1))
                                        End Select
                                    Next
                                End If

                                Dim childPrefix As String = CType(n.Name.Split("_"), String())(0)


                                Select Case childPrefix

                                    Case "lbl"

                                        n.Text = rm.GetString(n.Name.Split("_")(1))

                                    Case "Btn"
                                        n.Text = rm.GetString(n.Name.Split("_")(1))

                                    Case "btn"
                                        n.Text = rm.GetString(n.Name.Split("_")(1))
                                    Case "CB"
                                        n.Text = rm.GetString(n.Name.Split("_")(1))
                                    Case "cb"
                                        n.Text = rm.GetString(n.Name.Split("_")(1))
                                    Case "ll"
                                        n.Text = rm.GetString(n.Name.Split("_")(1))
                                    Case "RB"
                                        n.Text = rm.GetString(n.Name.Split("_")(1))
                                    Case "TabP"
                                        n.Text = rm.GetString(n.Name.Split("_")(1))
                                    Case "GB"
                                        n.Text = rm.GetString(n.Name.Split("_")(1))
                                End Select

                            Next
                        Next

                    ElseIf TypeOf c Is GroupBox Then
                        For Each s As Control In c.Controls

                            ' A GroupBox child that is itself a container has its children
                            ' translated instead of its own caption, which reaches one level
                            ' further than ChangeLanguage does for a GroupBox; non-container
                            ' children go through the Else branch.
                            If TypeOf s Is TabPage Or TypeOf s Is Panel Or TypeOf s Is GroupBox Or TypeOf s Is TabControl Then

                                For Each n As Control In s.Controls
                                    Dim prefix As String = CType(n.Name.Split("_"), String())(0)


                                    Select Case prefix

                                        Case "lbl"

                                            n.Text = rm.GetString(n.Name.Split("_")(1))

                                        Case "Btn"
                                            n.Text = rm.GetString(n.Name.Split("_")(1))

                                        Case "btn"
                                            n.Text = rm.GetString(n.Name.Split("_")(1))
                                        Case "CB"
                                            n.Text = rm.GetString(n.Name.Split("_")(1))
                                        Case "cb"
                                            n.Text = rm.GetString(n.Name.Split("_")(1))
                                        Case "ll"
                                            n.Text = rm.GetString(n.Name.Split("_")(1))
                                        Case "RB"
                                            n.Text = rm.GetString(n.Name.Split("_")(1))
                                        Case "TabP"
                                            n.Text = rm.GetString(n.Name.Split("_")(1))
                                        Case "GB"

                                            n.Text = rm.GetString(n.Name.Split("_")(1))
                                    End Select
                                Next
                            Else
                                Dim prefix As String = CType(s.Name.Split("_"), String())(0)


                                Select Case prefix

                                    Case "lbl"

                                        s.Text = rm.GetString(s.Name.Split("_")(1))

                                    Case "Btn"
                                        s.Text = rm.GetString(s.Name.Split("_")(1))

                                    Case "btn"
                                        s.Text = rm.GetString(s.Name.Split("_")(1))
                                    Case "CB"
                                        s.Text = rm.GetString(s.Name.Split("_")(1))
                                    Case "cb"
                                        s.Text = rm.GetString(s.Name.Split("_")(1))
                                    Case "ll"
                                        s.Text = rm.GetString(s.Name.Split("_")(1))
                                    Case "RB"
                                        s.Text = rm.GetString(s.Name.Split("_")(1))
                                    Case "TabP"
                                        s.Text = rm.GetString(s.Name.Split("_")(1))
                                    Case "GB"
                                        s.Text = rm.GetString(s.Name.Split("_")(1))

                                End Select
                            End If

                        Next
                    ElseIf TypeOf c Is Panel Then

                        For Each s As Control In c.Controls

                            If TypeOf s Is TabPage Or TypeOf s Is Panel Or TypeOf s Is GroupBox Or TypeOf s Is TabControl Then

                                For Each n As Control In s.Controls
                                    Dim prefix As String = CType(n.Name.Split("_"), String())(0)


                                    Select Case prefix

                                        Case "lbl"

                                            n.Text = rm.GetString(n.Name.Split("_")(1))

                                        Case "Btn"
                                            n.Text = rm.GetString(n.Name.Split("_")(1))

                                        Case "btn"
                                            n.Text = rm.GetString(n.Name.Split("_")(1))
                                        Case "CB"
                                            n.Text = rm.GetString(n.Name.Split("_")(1))
                                        Case "cb"
                                            n.Text = rm.GetString(n.Name.Split("_")(1))
                                        Case "ll"
                                            n.Text = rm.GetString(n.Name.Split("_")(1))
                                        Case "RB"
                                            n.Text = rm.GetString(n.Name.Split("_")(1))
                                        Case "TabP"
                                            n.Text = rm.GetString(n.Name.Split("_")(1))
                                        Case "GB"

                                            n.Text = rm.GetString(n.Name.Split("_")(1))
                                    End Select
                                Next
                            Else
                                Dim prefix As String = CType(s.Name.Split("_"), String())(0)


                                Select Case prefix

                                    Case "lbl"

                                        s.Text = rm.GetString(s.Name.Split("_")(1))

                                    Case "Btn"
                                        s.Text = rm.GetString(s.Name.Split("_")(1))

                                    Case "btn"
                                        s.Text = rm.GetString(s.Name.Split("_")(1))
                                    Case "CB"
                                        s.Text = rm.GetString(s.Name.Split("_")(1))
                                    Case "cb"
                                        s.Text = rm.GetString(s.Name.Split("_")(1))
                                    Case "ll"
                                        s.Text = rm.GetString(s.Name.Split("_")(1))
                                    Case "RB"
                                        s.Text = rm.GetString(s.Name.Split("_")(1))
                                    Case "TabP"
                                        s.Text = rm.GetString(s.Name.Split("_")(1))
                                    Case "GB"
                                        s.Text = rm.GetString(s.Name.Split("_")(1))

                                End Select
                            End If


                        Next

                    Else
                        ' Everything else one level down, including a nested UserControl, is
                        ' translated only by its own prefix; its children are not visited.
                        Dim prefix As String = CType(c.Name.Split("_"), String())(0)


                        Select Case prefix

                            Case "lbl"

                                c.Text = rm.GetString(c.Name.Split("_")(1))

                            Case "Btn"
                                c.Text = rm.GetString(c.Name.Split("_")(1))

                            Case "btn"
                                c.Text = rm.GetString(c.Name.Split("_")(1))
                            Case "CB"
                                c.Text = rm.GetString(c.Name.Split("_")(1))
                            Case "cb"
                                c.Text = rm.GetString(c.Name.Split("_")(1))
                            Case "ll"
                                c.Text = rm.GetString(c.Name.Split("_")(1))
                            Case "RB"
                                c.Text = rm.GetString(c.Name.Split("_")(1))
                            Case "TabP"
                                c.Text = rm.GetString(c.Name.Split("_")(1))
                            Case "GB"
                                c.Text = rm.GetString(c.Name.Split("_")(1))

                        End Select

                    End If


                Next

            End If


            ''''''''''Start chang control with no parent ControlBox ''''''''''''''
            Dim ctrlPrefix As String = CType(ctrl.Name.Split("_"), String())(0)


            ' Every top-level control, container or not, receives its own caption here after its
            ' children, with the same prefixes as ChangeLanguage including "frm".
            Select Case ctrlPrefix

                Case "lbl"

                    ctrl.Text = rm.GetString(ctrl.Name.Split("_")(1))

                Case "Btn"
                    ctrl.Text = rm.GetString(ctrl.Name.Split("_")(1))

                Case "btn"
                    ctrl.Text = rm.GetString(ctrl.Name.Split("_")(1))
                Case "CB"
                    ctrl.Text = rm.GetString(ctrl.Name.Split("_")(1))
                Case "cb"
                    ctrl.Text = rm.GetString(ctrl.Name.Split("_")(1))
                Case "ll"
                    ctrl.Text = rm.GetString(ctrl.Name.Split("_")(1))
                Case "RB"
                    ctrl.Text = rm.GetString(ctrl.Name.Split("_")(1))
                Case "TabP"
                    ctrl.Text = rm.GetString(ctrl.Name.Split("_")(1))
                Case "GB"
                    ctrl.Text = rm.GetString(ctrl.Name.Split("_")(1))
                Case "frm"
                    ctrl.Text = rm.GetString(ctrl.Name.Split("_")(1))

            End Select
            ''''''''''End chang control with no parent ControlBox '''''''''''''


        Next

        ' The form title is set last from a "frm_" or "Frm_" name, exactly as in ChangeLanguage;
        ' any other form name leaves the title unchanged.
        Dim formPrefix As String = CType(frm.Name.Split("_"), String())(0)

        Select Case formPrefix

            Case "frm"
                frm.Text = rm.GetString(frm.Name.Split("_")(1))
            Case "Frm"
                frm.Text = rm.GetString(frm.Name.Split("_")(1))
        End Select

    End Sub


End Module
