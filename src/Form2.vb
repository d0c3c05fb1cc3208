''' <summary>
''' Extracts the mail of the checked Outlook folders into the archive as .msg files and records
''' each one in ElencoMail. With EsPred set, the scheduler opens it: it checks the P.txt folders,
''' exports them at once and closes.
''' </summary>
Public Class Form2
    ' The MAPIFolder of each TreeView1 node, at the same index.
    Dim cartelle As New List(Of Outlook.MAPIFolder)
    ''' <summary>
    ''' Mails saved by the current extraction. Button1 here and Form9 reset it, and it is counted
    ''' against Limite across all folders of one run.
    ''' </summary>
    Friend totemail As Integer

    ''' <summary>
    ''' Applies the "Form02" lines of the language file: the two digits after the prefix pick the
    ''' control, and the rest is its text.
    ''' </summary>
    Sub controllalingua(ByVal lingua As String)
        Dim leggiFile As New StreamReader(Application.StartupPath & "\Lingue\" & lingua & ".txt")
        Dim linea As String
        Do
            linea = leggiFile.ReadLine
            If linea.IndexOf("Form02") = 0 Then
                Select Case linea.Substring(6, 2)
                    Case "01"
                        Me.Text = linea.Substring(8)
                    Case "02"
                        Label6.Text = linea.Substring(8)
                    Case "03"
                        Label1.Text = linea.Substring(8)
                    Case "04"
                        CheckBox1.Text = linea.Substring(8)
                    Case "05"
                        CheckBox2.Text = linea.Substring(8)
                    Case "06"
                        Button1.Text = linea.Substring(8)
                    Case "07"
                        Label2.Text = linea.Substring(8)
                End Select
            End If
        Loop While leggiFile.EndOfStream = False
        leggiFile.Close()
    End Sub

    ''' <summary>
    ''' Lists the mail folders as Form11 does: each one in tv, its ancestors' names at the same
    ''' index in tv2, and its MAPIFolder in lista.
    ''' </summary>
    Friend Sub elencoCartelle2(ByVal StartFolder As Outlook.MAPIFolder, ByVal tv As TreeView, ByVal tv2 As TreeView, ByVal lista As List(Of Outlook.MAPIFolder), ByVal Madre As String)
        ' Only mail folders become nodes, but the recursion below still walks every subfolder, so
        ' a mail folder under a non-mail one is listed too.
        If StartFolder.DefaultItemType = Outlook.OlItemType.olMailItem Then
            tv.Nodes.Add(StartFolder.Name)
            tv2.Nodes.Add(Madre)
            lista.Add(StartFolder)
        End If
        ' Names are appended with no separator. Under a root "R", folder "X" gets "R" in tv2 and
        ' its subfolder "Y" gets "RX".
        Madre += StartFolder.Name
        For i As Integer = 1 To StartFolder.Folders.Count
            elencoCartelle2(StartFolder.Folders.Item(i), tv, tv2, lista, Madre)
        Next
    End Sub

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Form1.ling = "english" Then
            controllalingua("english")
        End If
        Dim outapp As New Outlook.Application
        Dim outgest As Outlook.NameSpace = outapp.GetNamespace("MAPI")
        Try
            ' Logs on to the "outlook" profile without a dialog, in a new session; any failure
            ' here shows the error and closes the form.
            outgest.Session.Logon("outlook", "", False, True)
            ' Each top-level store is walked. cartelle gets the folders in node order, so index i
            ' of TreeView1 and TreeView2 names cartelle(i).
            For i As Integer = 1 To outgest.Session.Folders.Count
                elencoCartelle2(outgest.Session.Folders.Item(i), TreeView1, TreeView2, cartelle, "")
            Next
        Catch ex As Exception
            MsgBox("errore " + ex.Message)
            Me.Close()
        End Try
    End Sub

    Private Sub Form2_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Only scheduled runs act here; a manual open waits for Button1.
        If EsPred = True Then
            ' P.txt is read again, so a schedule edited since start-up is used.
            leggi()
            CheckBox1.Checked = PCancella
            CheckBox2.Checked = PNonLette
            For i As Integer = 0 To TreeView1.Nodes.Count - 1
                ' A node is checked when "name***parent path" is among P.txt's folder lines; all
                ' other nodes are unchecked.
                TreeView1.Nodes(i).Checked = PCartelle.Contains(TreeView1.Nodes(i).Text + "***" + TreeView2.Nodes(i).Text)
            Next
            ' The export runs to its end before the form closes itself.
            Button1.PerformClick()
            Me.Close()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Pred.txt lines are "folder key***destination", the key written by Form20.
        Dim pred As New Dictionary(Of String, String)
        ' Manual exports ignore Pred.txt and use the default destination.
        If EsPred = True And File.Exists(Application.StartupPath & "\Pred.txt") Then
            For Each riga As String In File.ReadAllLines(Application.StartupPath & "\Pred.txt")
                ' The key is everything before the last "***", so "A***B***C" maps key "A***B" to
                ' destination "C". Lines without "***" are skipped, and a repeated key keeps its
                ' last destination.
                If riga.IndexOf("***") <> -1 Then pred(riga.Remove(riga.LastIndexOf("***"))) = riga.Substring(riga.LastIndexOf("***") + 3)
            Next
        End If
        totemail = 0
        PB1.Visible = True
        Label2.Visible = True
        For i As Integer = 0 To TreeView1.Nodes.Count - 1
            If TreeView1.Nodes(i).Checked = True Then
                Dim chiave As String = TreeView1.Nodes(i).Text
                ' A top-level node, whose parent path is empty, uses its bare name as key.
                If TreeView2.Nodes(i).Text <> "" Then chiave = TreeView2.Nodes(i).Text + "***" + chiave
                Dim dest As String = ""
                ' The "\" is added because esportaCartella joins dest and the file name directly.
                If pred.ContainsKey(chiave) Then dest = pred(chiave) & "\"
                ' A False result means Limite was reached, so the remaining folders are skipped.
                If esportaCartella(cartelle(i), dest, CheckBox1.Checked, CheckBox2.Checked) = False Then Exit For
            End If
        Next
        PB1.Visible = False
        Label2.Visible = False
        If Form1.ling = "english" Then
            MsgBox("Export completed, email saved = " & totemail)
        Else
            MsgBox("Esportazione terminata, numero di email salvate = " & totemail)
        End If
    End Sub

    ''' <summary>
    ''' Saves the mail of one folder as .msg files in dest (by default the archive folder of
    ''' Impostazioni.txt followed by the folder name) and adds each one to ElencoMail through
    ''' Form5.aggiornaDB. Returns False once Limite mails have been saved in this extraction.
    ''' </summary>
    Friend Function esportaCartella(ByVal cartella As Outlook.MAPIFolder, ByVal dest As String, ByVal cancella As Boolean, ByVal nonLette As Boolean) As Boolean
        Dim leggiFile As New StreamReader(Application.StartupPath & "\Impostazioni.txt")
        Dim archivio As String = leggiFile.ReadLine
        Dim eli As String = leggiFile.ReadLine
        leggiFile.Close()
        ' The archive path ends with "\" (Form3 ensures it), so for folder "X" the default is the
        ' archive path followed by "X\".
        If dest = "" Then dest = archivio & cartella.Name & "\"
        Directory.CreateDirectory(dest)
        ' Form5's text boxes are set before the aggiornaDB calls in the loop below.
        Form5.TextBox1.Text = dest
        Dim elementi As Outlook.Items = cartella.Items
        Dim c As Integer = 0
        Form5.TextBox3.Text = "0"
        For Each elemento As Object In elementi
            c += 1
            ' With 3 items, the first gives 100/3 = 33.3, stored as 33. An empty folder never
            ' enters the loop, so there is no division by zero.
            PB1.Value = c * 100 / elementi.Count
            ' DoEvents lets the progress bar repaint and the window respond while a long folder is
            ' processed.
            Windows.Forms.Application.DoEvents()
            If TypeOf elemento Is Outlook.MailItem Then
                Dim mail As Outlook.MailItem = elemento
                ' Unread mail is skipped unless unread export was chosen.
                If mail.UnRead = True And nonLette = False Then Continue For
                ' EmVe.txt: a scheduled run leaves the mail received in the last days.
                If EsPred = True And EmVeAttivo = True And mail.ReceivedTime > Now.AddDays(-EmVeGiorni) Then Continue For
                ' The check comes before saving, so at most Limite mails are saved, and the False
                ' return stops the caller's loop over folders.
                If totemail >= Limite Then
                    If Form1.ling = "english" Then
                        MsgBox("Limit reached: " & Limite & " email")
                    Else
                        MsgBox("Raggiunto il limite di " & Limite & " email esportabili")
                    End If
                    Return False
                End If
                Dim oggetto As String = mail.Subject
                ' The shortened subject is used both in the file name and in the archive row.
                If oggetto.Length > 149 Then oggetto = oggetto.Remove(149)
                ' The name is the sender, the sent time as "dd.MM.yyyy HH.mm.ss" and the subject,
                ' joined by "-".
                Dim nome As String = mail.SenderName & "-" & mail.SentOn.ToString("dd.MM.yyyy HH.mm.ss") & "-" & oggetto
                ' Characters that Windows forbids in file names become "_", so a subject "Re: a/b"
                ' gives "Re_ a_b".
                For Each car As Char In "\/:*?""<>|"
                    nome = nome.Replace(car, "_"c)
                Next
                nome &= ".msg"
                mail.SaveAs(dest & nome, Outlook.OlSaveAsType.olMSG)
                Dim destNome As String = ""
                Dim destMail As String = ""
                ' Names and addresses are joined in the same order, with " - " between them.
                For r As Integer = 1 To mail.Recipients.Count
                    If r > 1 Then
                        destNome &= " - "
                        destMail &= " - "
                    End If
                    destNome &= mail.Recipients.Item(r).Name
                    destMail &= mail.Recipients.Item(r).Address
                Next
                Dim mittMail As String = mail.SenderEmailAddress
                ' When the second line of Impostazioni.txt is "True", the sender's address is
                ' recorded as empty.
                If eli = "True" Then mittMail = ""
                Form5.aggiornaDB(nome, dest, cartella.Name, mail.SenderName, mittMail, destNome, destMail, oggetto, mail.SentOn)
                totemail += 1
                ' Deletion comes only after the file is saved and the row recorded.
                If cancella = True Then mail.Delete()
            End If
        Next
        Return True
    End Function

    Public Function Rimpiazza(ByVal newtesto As String) As String
        ' Delegates to Form5.Rimpiazza unchanged.
        Return Form5.Rimpiazza(newtesto)
    End Function
End Class
