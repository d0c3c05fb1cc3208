''' <summary>
''' Opens a PST file as an Outlook store, lists its mail folders as Form2 does, and extracts the
''' checked ones through Form2's one-folder export.
''' </summary>
Public Class Form9
    ''' <summary>
    ''' Folders of the loaded store, at the same index as the nodes of TreeView1.
    ''' </summary>
    Dim cartelle As New List(Of Outlook.MAPIFolder)
    ''' <summary>
    ''' Root folder of the added store; it is Nothing while no store is loaded.
    ''' </summary>
    Dim radice As Outlook.MAPIFolder
    ''' <summary>
    ''' Kept from Button2 so that Button3 can detach the store from the same session.
    ''' </summary>
    Dim outgest As Outlook.NameSpace

    ''' <summary>
    ''' Applies the "Form09" lines of the language file: a two-digit code, then the text.
    ''' </summary>
    Sub controllalingua(ByVal lingua As String)
        Dim leggiFile As New StreamReader(Application.StartupPath & "\Lingue\" & lingua & ".txt")
        Dim linea As String
        Do
            linea = leggiFile.ReadLine
            If linea.IndexOf("Form09") = 0 Then
                Select Case linea.Substring(6, 2)
                    Case "01"
                        Me.Text = linea.Substring(8)
                    Case "02"
                        Label3.Text = linea.Substring(8)
                    Case "03"
                        Button1.Text = linea.Substring(8)
                    Case "04"
                        Button2.Text = linea.Substring(8)
                    Case "05"
                        Label6.Text = linea.Substring(8)
                    Case "06"
                        Label1.Text = linea.Substring(8)
                    Case "07"
                        Button3.Text = linea.Substring(8)
                End Select
            End If
        Loop While leggiFile.EndOfStream = False
        leggiFile.Close()
    End Sub

    Private Sub Form9_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Form1.ling = "english" Then
            controllalingua("english")
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If OFD1.ShowDialog() = DialogResult.OK Then TextBox1.Text = OFD1.FileName
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            Dim outapp As New Outlook.Application
            outgest = outapp.GetNamespace("MAPI")
            ' Uses the same logon as Form2: the "outlook" profile, no dialog, a new session.
            outgest.Session.Logon("outlook", "", False, True)
            outgest.Session.AddStore(TextBox1.Text)
            ' The store just added is the last one of the session.
            radice = outgest.Session.Folders.Item(outgest.Session.Folders.Count)
            ' All three lists are cleared together so that node indexes still match cartelle.
            TreeView1.Nodes.Clear()
            TreeView2.Nodes.Clear()
            cartelle.Clear()
            ' Form2's folder lister fills the trees and cartelle from this store's root only.
            Form2.elencoCartelle2(radice, TreeView1, TreeView2, cartelle, "")
        Catch ex As Exception
            MsgBox("errore " + ex.Message)
        End Try
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Nothing happens until a store has been loaded.
        If radice Is Nothing Then Exit Sub
        ' esportaCartella counts into Form2.totemail, so the count and the limit start again here.
        Form2.totemail = 0
        For i As Integer = 0 To TreeView1.Nodes.Count - 1
            If TreeView1.Nodes(i).Checked = True Then
                ' An empty dest sends each folder to the archive folder. Nothing is deleted from
                ' the PST, and unread mail is included. Reaching Limite stops the loop.
                If Form2.esportaCartella(cartelle(i), "", False, True) = False Then Exit For
            End If
        Next
        ' The store is detached after the export and radice is cleared, so another export needs
        ' the PST to be loaded again.
        outgest.Session.RemoveStore(radice)
        radice = Nothing
        TreeView1.Nodes.Clear()
        TreeView2.Nodes.Clear()
        If Form1.ling = "english" Then
            MsgBox("Export completed, email saved = " & Form2.totemail)
        Else
            MsgBox("Esportazione terminata, numero di email salvate = " & Form2.totemail)
        End If
    End Sub
End Class
