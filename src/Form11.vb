Imports System.IO
Public Class Form11
    Dim tot As Integer = 0
    Dim sbloccato As Boolean = False
    Dim totemail As Integer
    Dim raggiuntolimite As Boolean = False
    Dim raggiuntolimite2 As Boolean = False
    Dim matriceL() As String
    Dim lim As Short

    ''' <summary>
    ''' Applies translated captions from Lingue\&lt;lingua&gt;.txt in the startup folder. Only lines
    ''' starting with "Form11" are used: characters 6–7 are a two-digit code naming the control, and
    ''' the text from index 8 onward becomes its caption. For example, "Form1103Keep copy" sets
    ''' CheckBox1.Text to "Keep copy". Unknown codes and other forms' lines are skipped. A line is
    ''' read before EndOfStream is tested.
    ''' </summary>
    Sub controllalingua(ByVal lingua As String)
        Dim ModuleLing As StreamReader = New StreamReader(Application.StartupPath + "\Lingue\" + lingua + ".txt")
        Dim linea As String
        Dim quale As String
        Do
            linea = ModuleLing.ReadLine
            If linea.IndexOf("Form11") = 0 Then
                ' "Form11" is six characters long, so the code always sits at index 6 and the
                ' caption starts at 8.
                quale = linea.Substring(6, 2)
                If quale = "01" Then
                    Me.Text = linea.Substring(8)
                ElseIf quale = "02" Then
                    Label1.Text = linea.Substring(8)
                ElseIf quale = "03" Then
                    CheckBox1.Text = linea.Substring(8)
                ElseIf quale = "04" Then
                    CheckBox2.Text = linea.Substring(8)
                ElseIf quale = "05" Then
                    GroupBox1.Text = linea.Substring(8)
                ElseIf quale = "06" Then
                    RadioButton1.Text = linea.Substring(8)
                ElseIf quale = "07" Then
                    Radiobutton2.Text = linea.Substring(8)
                ElseIf quale = "08" Then
                    Label2.Text = linea.Substring(8)
                ElseIf quale = "09" Then
                    Label3.Text = linea.Substring(8)
                ElseIf quale = "10" Then
                    Button1.Text = linea.Substring(8)
                End If
            End If
        Loop While ModuleLing.EndOfStream = False
        ModuleLing.Close()
    End Sub
    ''' <summary>
    ''' Walks a folder and all its subfolders depth first through the 1-based Folders collection. It
    ''' adds a node to tv for each folder whose default item type is mail.
    ''' </summary>
    Private Sub elencoCartelle(ByVal StartFolder As Outlook.MAPIFolder, ByVal tv As System.Windows.Forms.TreeView, Optional ByVal Fold As Integer = 0)
        If StartFolder.DefaultItemType = Outlook.OlItemType.olMailItem Then
            tv.Nodes.Add(StartFolder.Name)
        End If
        Dim fol As Outlook.MAPIFolder = Nothing
        Dim i As Integer
        For i = 1 To StartFolder.Folders.Count
            Fold += 1
            fol = StartFolder.Folders.Item(i)
            elencoCartelle(fol, tv)
        Next
        fol = Nothing
    End Sub
    ''' <summary>
    ''' Works like elencoCartelle, but for each mail folder it also adds Madre to TreeView2. This
    ''' keeps both trees index-aligned: TreeView2 node i holds the ancestor path of TreeView1 node
    ''' i. For example, with store "Personal" &gt; "Inbox" &gt; "Work", Work's entry in TreeView2 is
    ''' "PersonalInbox".
    ''' </summary>
    Private Sub elencoCartelle2(ByVal StartFolder As Outlook.MAPIFolder, ByVal tv As System.Windows.Forms.TreeView, ByVal Madre As String)
        If StartFolder.DefaultItemType = Outlook.OlItemType.olMailItem Then
            tv.Nodes.Add(StartFolder.Name)
            TreeView2.Nodes.Add(Madre)
        End If
        Dim fol2 As Outlook.MAPIFolder = Nothing
        Dim i As Integer
        ' Appended after the node is added, so a folder's own entry holds only its ancestors.
        ' Names are joined with no separator, and non-mail folders still contribute their names.
        Madre += StartFolder.Name
        For i = 1 To StartFolder.Folders.Count
            fol2 = StartFolder.Folders.Item(i)
            elencoCartelle2(fol2, tv, Madre)
        Next
        fol2 = Nothing
    End Sub
    ''' <summary>
    ''' Sets the captions, fills the folder trees from Outlook, then restores saved settings from
    ''' EmVe.txt and P.txt. If logon or folder listing fails, a message is shown and the form
    ''' closes.
    ''' </summary>
    Private Sub Form11_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Form1.ling = "english" Then
            controllalingua("english")
        End If
        Me.Focus()
        Dim outapp As New Outlook.Application
        Dim outgest As Outlook.NameSpace
        outgest = outapp.GetNamespace("MAPI")
        Try
            outgest.Session.Logon("outlook", "", False, True)
            Dim i As Integer
            ' Session.Folders holds the top-level stores, indexed from 1; each starts with an
            ' empty ancestor path.
            For i = 1 To outgest.Session.Folders.Count
                elencoCartelle2(outgest.Session.Folders.Item(i), TreeView1, "")
            Next
        Catch ex As Exception
            MsgBox("errore " + ex.Message)
            Me.Close()
        End Try
        outapp = Nothing
        If My.Computer.FileSystem.FileExists(Application.StartupPath + "\EmVe.txt") Then
            Dim LeggiFile7 As System.IO.StreamReader = New System.IO.StreamReader(Application.StartupPath + "\EmVe.txt")
            ' The file's first line holds "True" or "False", which is converted implicitly to the
            ' check state; the second line holds the day count.
            CheckBox4.Checked = LeggiFile7.ReadLine
            TextBox1.Text = LeggiFile7.ReadLine
            LeggiFile7.Close()
        End If

        If My.Computer.FileSystem.FileExists(Application.StartupPath + "\P.txt") Then
            Dim LeggiFile2 As System.IO.StreamReader
            LeggiFile2 = New System.IO.StreamReader(Application.StartupPath + "\P.txt")
            Try
                ' P.txt is read in the order Button1_Click writes it: two check states, the day, a
                ' mode line, then one line per checked folder.
                CheckBox1.Checked = LeggiFile2.ReadLine
                CheckBox2.Checked = LeggiFile2.ReadLine
                ComboBox1.Text = LeggiFile2.ReadLine
                Dim linea As String
                linea = LeggiFile2.ReadLine
                ' The mode line's first letter picks the mode, and the rest refills its field. "A"
                ' puts a time in MTB1, "B" puts minutes in MTB2, and "C" puts minutes in
                ' ComboBox6. For example, "B30" checks Radiobutton2 and sets MTB2 to "30". An
                ' empty line matches nothing and leaves the controls unchanged.
                If Mid(linea, 1, 1) = "A" Then
                    RadioButton1.Checked = True
                    Radiobutton2.Checked = False
                    CheckBox3.Checked = False
                    MTB1.ReadOnly = False
                    MTB2.ReadOnly = True
                    MTB1.Text = linea.Substring(1)
                ElseIf Mid(linea, 1, 1) = "B" Then
                    Radiobutton2.Checked = True
                    RadioButton1.Checked = False
                    CheckBox3.Checked = False
                    MTB2.ReadOnly = False
                    MTB1.ReadOnly = True
                    MTB2.Text = linea.Substring(1)
                ElseIf Mid(linea, 1, 1) = "C" Then
                    Radiobutton2.Checked = False
                    RadioButton1.Checked = False
                    CheckBox3.Checked = True
                    MTB2.ReadOnly = True
                    MTB1.ReadOnly = True
                    ComboBox6.Text = linea.Substring(1)
                End If
                ' Each remaining line is compared against every "name***path" key built from
                ' same-index nodes of the two trees, and matching nodes are checked. Because the
                ' path is part of the key, same-named folders in different places stay distinct.
                ' Any exception in this block stops restoring silently and keeps what was already
                ' set.
                Dim i As Short = 0
                Do
                    linea = LeggiFile2.ReadLine
                    i = 0
                    Do
                        If TreeView1.Nodes(i).Text + "***" + TreeView2.Nodes(i).Text() = linea Then
                            TreeView1.Nodes(i).Checked = True
                        End If
                        i = i + 1
                    Loop While i <> TreeView1.Nodes.Count
                Loop While LeggiFile2.EndOfStream = False
            Catch ex As Exception
            End Try
            LeggiFile2.Close()
        End If
    End Sub

    ''' <summary>
    ''' Validates the chosen mode's field and the day settings, rewrites P.txt and EmVe.txt, calls
    ''' leggi, confirms in the current language and closes. If any check fails, a message is shown
    ''' and nothing is written.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If ComboBox1.Text = "" Then
            MsgBox("Selezionare il giorno in cui effettuare l'estrazione")
        Else
            If RadioButton1.Checked Then
                ' These two strings are what MTB1 holds when no time has been typed.
                If MTB1.Text = "  ." Or MTB1.Text = "  :" Then
                    MsgBox("Inserire un orario")
                    Exit Sub
                End If
            End If
            If Radiobutton2.Checked Then
                If MTB2.Text = "" Or Not IsNumeric(MTB2.Text) Then
                    MsgBox("Inserire i minuti")
                    Exit Sub
                End If
            End If
            If CheckBox3.Checked Then
                If ComboBox6.Text = "" Or Not IsNumeric(ComboBox6.Text) Then
                    MsgBox("Inserire i minuti")
                    Exit Sub
                End If
            End If
            ' The day count must be numeric only when CheckBox4 is checked.
            If CheckBox4.Checked = True Then
                If IsNumeric(TextBox1.Text) Then

                Else
                    MsgBox("Inserire il numero di giorni dopo cui devono essere esportate le email più vecchie")
                    Exit Sub
                End If
            End If

            ' The file is overwritten each time; the field order must stay in step with
            ' Form11_Load.
            Dim ScriviFile2 As StreamWriter = New StreamWriter(Application.StartupPath + "\P.txt")
            ScriviFile2.WriteLine(CheckBox1.Checked)
            ScriviFile2.WriteLine(CheckBox2.Checked)
            ScriviFile2.WriteLine(ComboBox1.Text)
            ' If no mode box is checked, the mode line is empty, so the folder lines keep their place.
            If RadioButton1.Checked Then
                ScriviFile2.WriteLine("A" + MTB1.Text)
            ElseIf Radiobutton2.Checked Then
                ScriviFile2.WriteLine("B" + MTB2.Text)
            ElseIf CheckBox3.Checked Then
                ScriviFile2.WriteLine("C" + ComboBox6.Text)
            Else
                ScriviFile2.WriteLine()
            End If
            Dim i As Short
            ' Only checked folders are written, each under the same key Form11_Load matches
            ' against.
            For i = 0 To TreeView1.Nodes.Count - 1
                If TreeView1.Nodes(i).Checked = True Then
                    ScriviFile2.WriteLine(TreeView1.Nodes(i).Text + "***" + TreeView2.Nodes(i).Text())
                End If
            Next
            ScriviFile2.Close()

            ' Written unconditionally, so the day text is kept even when CheckBox4 is unchecked.
            Dim ScriviFile7 As StreamWriter = New StreamWriter(System.Windows.Forms.Application.StartupPath + "\EmVe.txt")
            ScriviFile7.WriteLine(CheckBox4.Checked)
            ScriviFile7.WriteLine(TextBox1.Text)
            ScriviFile7.Close()
            leggi()
            If Form1.ling = "english" Then
                MsgBox("Data saved successfully, scheduling will be active the next time you start GestrEmail")
            Else
                MsgBox("Dati Salvati Correttamente, La pianificazione sarà attiva al prossimo avvio di GestrEmail")
            End If
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the three mode controls mutually exclusive by hand, since CheckBox3 is not part of the
    ''' radio pair. It unlocks MTB1 only, and clears ComboBox6 so an old value is not carried over.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        Radiobutton2.Checked = False
        MTB1.ReadOnly = False
        MTB2.ReadOnly = True
        CheckBox3.Checked = False
        ComboBox6.Text = ""
    End Sub

    ''' <summary>
    ''' Mirrors RadioButton1_Click, with the editable field swapped to MTB2.
    ''' </summary>
    Private Sub Radiobutton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Radiobutton2.Click
        RadioButton1.Checked = False
        MTB2.ReadOnly = False
        MTB1.ReadOnly = True
        CheckBox3.Checked = False
        ComboBox6.Text = "" 'l'ho fatto perchè se era impostato poi non riscriveva nel file
    End Sub

    ''' <summary>
    ''' Runs on every click, including one that unchecks the box. In that case no mode is left
    ''' selected, and saving then writes an empty mode line.
    ''' </summary>
    Private Sub CheckBox3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox3.Click
        RadioButton1.Checked = False
        Radiobutton2.Checked = False
        MTB2.ReadOnly = True
        MTB1.ReadOnly = True
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect

    End Sub
End Class
