''' <summary>
''' Lets the user map one Outlook mail folder at a time to a directory path, keeping the mappings in
''' Pred.txt beside the executable. On load it logs on to MAPI and walks every store's folder tree
''' recursively, filling TreeView1 with plain names and TreeView2 with checkable folder keys. It
''' then loads ListBox1 from Pred.txt. Each mapping is a line "folderkey***path". Adding a mapping
''' replaces the earlier line for that key, and the list reaches disk only when Button3 is clicked,
''' which also closes the form.
''' </summary>
Public Class Form20
    Dim tot As Integer = 0
    Dim sbloccato As Boolean = False
    Dim totemail As Integer
    Dim raggiuntolimite As Boolean = False
    Dim raggiuntolimite2 As Boolean = False
    Dim matriceL() As String
    Dim lim As Short

    Private Sub Form20_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Form1.ling = "english" Then
            controllalingua("english")
        End If

        Me.Focus()

        Dim olApp As New Outlook.Application
        Dim [NameSpace] As Outlook.NameSpace

        [NameSpace] = olApp.GetNamespace("MAPI")
        Try
            ' Any failure while logging on or enumerating folders shows the message and closes the
            ' form.
            [NameSpace].Session.Logon("outlook", "", False, True)

            ' Session.Folders is 1-based, and each item is a top-level store whose whole subtree
            ' is walked.
            For i As Integer = 1 To [NameSpace].Session.Folders.Count
                elencoCartelle2([NameSpace].Session.Folders.Item(i), TreeView1, "")
            Next
            TreeView2.Sort()
        Catch ex As Exception
            MsgBox("errore " + ex.Message)
            Me.Close()
        End Try

        olApp = Nothing
        Try
            ' With no Pred.txt the list stays empty; read errors are swallowed, leaving whatever
            ' lines were read before the failure.
            If My.Computer.FileSystem.FileExists(Application.StartupPath() + "\Pred.txt") = True Then

                Dim objReader As New System.IO.StreamReader(Application.StartupPath() + "\Pred.txt")
                Dim line As String
                ListBox1.Items.Clear()
                Do While objReader.EndOfStream() = False
                    line = objReader.ReadLine()
                    ListBox1.Items.Add(line)
                Loop
                objReader.Close()

            End If
        Catch ex As Exception

        End Try

    End Sub
    Public Sub controllalingua(ByVal lingua As String)
        Dim objReader As New System.IO.StreamReader(Application.StartupPath() + "\Lingue\" + lingua + ".txt")


        objReader.Close()
    End Sub
    ''' <summary>
    ''' Adds the name of each mail-type folder in StartFolder's subtree to tv, depth first, with no
    ''' parent path.
    ''' </summary>
    Private Sub elencoCartelle(ByVal StartFolder As Outlook.MAPIFolder, ByVal tv As System.Windows.Forms.TreeView, Optional ByVal Fold As Integer = 0)
        If StartFolder.DefaultItemType = Outlook.OlItemType.olMailItem Then
            tv.Nodes.Add(StartFolder.Name)
        End If
        Dim oFolder As Outlook.MAPIFolder = Nothing
        For i As Integer = 1 To StartFolder.Folders.Count
            Fold = Fold + 1
            oFolder = StartFolder.Folders(i)
            elencoCartelle(oFolder, tv)
        Next

        oFolder = Nothing
        ' Call the function recursively for each subfolder of the folder it was 
        ' passed

    End Sub
    ''' <summary>
    ''' Builds the TreeView2 keys that Pred.txt lines start with; only folders whose default item
    ''' type is mail get nodes, but every subfolder is still descended.
    ''' </summary>
    Private Sub elencoCartelle2(ByVal StartFolder As Outlook.MAPIFolder, ByVal tv As System.Windows.Forms.TreeView, ByVal Madre As String)
        If StartFolder.DefaultItemType = Outlook.OlItemType.olMailItem Then
            tv.Nodes.Add(StartFolder.Name)
            If Madre <> "" Then
                TreeView2.Nodes.Add(Madre + "***" + StartFolder.Name)
            Else
                TreeView2.Nodes.Add(StartFolder.Name)
            End If
        End If
        ' Ancestor names are concatenated with no separator, and "***" appears only before the
        ' folder's own name: for store "Personal" > "Inbox" > "Work", Inbox's key is
        ' "Personal***Inbox" and Work's is "PersonalInbox***Work".
        Madre = Madre + StartFolder.Name
        Dim oFolder As Outlook.MAPIFolder = Nothing
        For i As Integer = 1 To StartFolder.Folders.Count
            oFolder = StartFolder.Folders(i)

            elencoCartelle2(oFolder, tv, Madre)

        Next

        oFolder = Nothing
        ' Call the function recursively for each subfolder of the folder it was 
        ' passed

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim TotSel As Short = 0
        Dim primoSel As Short
        ' Counts the checked folders and keeps the index of the last one, which is used only when
        ' exactly one is checked.
        For i As Short = 0 To TreeView2.Nodes.Count - 1
            If TreeView2.Nodes.Item(i).Checked = True Then
                TotSel = TotSel + 1
                primoSel = i
            End If
        Next
        If TotSel > 1 Then
            MsgBox("Selezionare una sola cartella alla volta")
        ElseIf TotSel = 0 Then
            MsgBox("Selezionare almeno una cartella")
        ElseIf TextBox2.Text = "" Then
            MsgBox("Selezionare il percorso")
        Else
            ' Walks backwards so that RemoveAt does not shift items not yet visited.
            For p As Int16 = ListBox1.Items.Count - 1 To 0 Step -1
                ' Only the line of this folder, its key followed by the last "***", is replaced.
                If ListBox1.Items(p).ToString.StartsWith(TreeView2.Nodes(primoSel).Text) And ListBox1.Items(p).ToString.LastIndexOf("***") = TreeView2.Nodes(primoSel).Text.Length Then
                    ListBox1.Items.RemoveAt(p)
                End If
            Next
            ' The new mapping goes to the end of the list; nothing is saved until Button3.
            ListBox1.Items.Add(TreeView2.Nodes(primoSel).Text + "***" + TextBox2.Text)
            If Form1.ling = "english" Then
                MsgBox("Data added successfully")
            Else
                MsgBox("Dati aggiunti Correttamente")
            End If
        End If

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Overwrites Pred.txt with the current list, one mapping per line.
        Dim objWriter As New System.IO.StreamWriter(Application.StartupPath() + "\Pred.txt")
        For i As Short = 0 To ListBox1.Items.Count - 1
            objWriter.WriteLine(ListBox1.Items(i))
        Next
        objWriter.Close()
        MsgBox("Dati salvati Correttamente")
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The dialog result is ignored, so a cancel leaves TextBox2 with whatever SelectedPath
        ' already held.
        FBD1.ShowDialog()
        TextBox2.Text = FBD1.SelectedPath
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            ' Removes the first item equal to the selected text; with nothing selected the null
            ' reference is swallowed.
            ListBox1.Items.Remove(ListBox1.SelectedItem.ToString)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        If ListBox1.SelectedItem IsNot Nothing Then
            ' The tooltip shows the whole selected mapping, since a long path may not fit the
            ' list's width.
            ToolTip1.SetToolTip(ListBox1, ListBox1.SelectedItem.ToString())
        End If
    End Sub
End Class
