' Stand-in for Microsoft Outlook's object model, which this machine does not have. It holds only
' the members that GestEmail2 calls. The mail store is the folder named by the OUTLOOK_STORE
' environment variable (by default "Outlook" in the user's home): each subfolder is a store, each
' folder below it is a mail folder, and each .msg file in a folder is a MailItem, read with the
' MsgReader package. AddStore opens a PST stand-in: a folder tree laid out the same way.

Public Enum OlItemType
    olMailItem = 0
End Enum

Public Enum OlInspectorClose
    olSave = 0
    olDiscard = 1
    olPromptForSave = 2
End Enum

Public Enum OlSaveAsType
    olMSG = 3
End Enum

Public Class Application
    Public Function GetNamespace(ByVal tipo As String) As [NameSpace]
        Return New [NameSpace]
    End Function

    ''' <summary>Opens a .msg file as an item.</summary>
    Public Function CreateItemFromTemplate(ByVal percorso As String) As Object
        Return New MailItem(percorso)
    End Function

    Public Sub Quit()
    End Sub
End Class

Public Class [NameSpace]
    ' The stores opened by AddStore stay open for the whole session, as in Outlook.
    Private Shared aggiunti As New List(Of String)

    Public ReadOnly Property Session() As [NameSpace]
        Get
            Return Me
        End Get
    End Property

    Public Sub Logon(Optional ByVal profilo As Object = Nothing, Optional ByVal password As Object = Nothing, Optional ByVal mostraDialogo As Object = Nothing, Optional ByVal nuovaSessione As Object = Nothing)
    End Sub

    Public ReadOnly Property Folders() As Folders
        Get
            Dim radice As String = Environment.GetEnvironmentVariable("OUTLOOK_STORE")
            If String.IsNullOrEmpty(radice) Then radice = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "Outlook")
            Dim negozi As New List(Of String)
            If Directory.Exists(radice) Then negozi.AddRange(Directory.GetDirectories(radice))
            negozi.Sort()
            negozi.AddRange(aggiunti)
            Return New Folders(negozi)
        End Get
    End Property

    ''' <summary>
    ''' Opens a PST stand-in: a folder laid out as a store. It becomes the last store. A path that
    ''' does not exist gets a new, empty store, as Outlook creates a new PST file there.
    ''' </summary>
    Public Sub AddStore(ByVal percorso As Object)
        Directory.CreateDirectory(CStr(percorso))
        aggiunti.Add(CStr(percorso))
    End Sub

    Public Sub RemoveStore(ByVal cartella As MAPIFolder)
        aggiunti.Remove(cartella.Percorso)
    End Sub
End Class

Public Class Folders
    Private ReadOnly percorsi As List(Of String)

    Friend Sub New(ByVal percorsi As List(Of String))
        Me.percorsi = percorsi
    End Sub

    Public ReadOnly Property Count() As Integer
        Get
            Return percorsi.Count
        End Get
    End Property

    ''' <summary>Indexed from 1, as in Outlook.</summary>
    Default Public ReadOnly Property Item(ByVal indice As Object) As MAPIFolder
        Get
            Return New MAPIFolder(percorsi(CInt(indice) - 1))
        End Get
    End Property
End Class

Public Class MAPIFolder
    Friend ReadOnly Percorso As String

    Friend Sub New(ByVal percorso As String)
        Me.Percorso = percorso
    End Sub

    Public ReadOnly Property Name() As String
        Get
            Return Path.GetFileName(Percorso)
        End Get
    End Property

    Public ReadOnly Property DefaultItemType() As OlItemType
        Get
            Return OlItemType.olMailItem
        End Get
    End Property

    Public ReadOnly Property Folders() As Folders
        Get
            Dim sotto As New List(Of String)(Directory.GetDirectories(Percorso))
            sotto.Sort()
            Return New Folders(sotto)
        End Get
    End Property

    Public ReadOnly Property Items() As Items
        Get
            Return New Items(Percorso)
        End Get
    End Property
End Class

''' <summary>The items of a folder, as they are on disk when Items is read.</summary>
Public Class Items
    Implements IEnumerable

    Private ReadOnly elementi As New List(Of MailItem)

    Friend Sub New(ByVal cartella As String)
        Dim files As New List(Of String)(Directory.GetFiles(cartella, "*.msg"))
        files.Sort()
        For Each f As String In files
            elementi.Add(New MailItem(f))
        Next
    End Sub

    Public ReadOnly Property Count() As Integer
        Get
            Return elementi.Count
        End Get
    End Property

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return elementi.GetEnumerator()
    End Function
End Class

''' <summary>The fields that Form5's test button reads from an item.</summary>
Public Class ReportItem
    Public Subject As String = ""
    Public SenderName As String = ""
    Public SenderEmailAddress As String = ""
    Public [To] As String = ""
    Public SentOn As Date

    Public Sub Close(ByVal modo As OlInspectorClose)
    End Sub
End Class

Public Class MailItem
    Inherits ReportItem

    ' PR_MESSAGE_FLAGS and its MSGFLAG_READ bit.
    Private Const PR_MESSAGE_FLAGS As String = "0E07"
    Private Const MSGFLAG_READ As Integer = 1

    Private ReadOnly file As String
    Public Recipients As New Recipients
    Public ReceivedTime As Date
    Public UnRead As Boolean
    Public Body As String = ""

    Friend Sub New(ByVal file As String)
        Me.file = file
        Using msg As New MsgReader.Outlook.Storage.Message(file, FileAccess.Read)
            Subject = If(msg.Subject, "")
            If msg.Sender IsNot Nothing Then
                SenderName = If(msg.Sender.DisplayName, "")
                SenderEmailAddress = If(msg.Sender.Email, "")
            End If
            Dim nomi As New List(Of String)
            For Each r As MsgReader.Outlook.Storage.Recipient In msg.Recipients
                Recipients.Elenco.Add(New Recipient With {.Name = If(r.DisplayName, ""), .Address = If(r.Email, "")})
                nomi.Add(r.DisplayName)
            Next
            [To] = String.Join("; ", nomi)
            If msg.SentOn.HasValue Then SentOn = msg.SentOn.Value.LocalDateTime
            If msg.ReceivedOn.HasValue Then ReceivedTime = msg.ReceivedOn.Value.LocalDateTime Else ReceivedTime = SentOn
            Body = If(msg.BodyText, "")
            Dim flags As Object = msg.GetMapiProperty(PR_MESSAGE_FLAGS)
            UnRead = flags Is Nothing OrElse (CInt(flags) And MSGFLAG_READ) = 0
        End Using
    End Sub

    ''' <summary>Writes the message as a .msg file at the given path.</summary>
    Public Sub SaveAs(ByVal percorso As String, Optional ByVal tipo As Object = Nothing)
        System.IO.File.Copy(file, percorso, True)
    End Sub

    Public Sub Delete()
        System.IO.File.Delete(file)
    End Sub
End Class

Public Class Recipients
    Friend ReadOnly Elenco As New List(Of Recipient)

    Public ReadOnly Property Count() As Integer
        Get
            Return Elenco.Count
        End Get
    End Property

    ''' <summary>Indexed from 1, as in Outlook.</summary>
    Default Public ReadOnly Property Item(ByVal indice As Object) As Recipient
        Get
            Return Elenco(CInt(indice) - 1)
        End Get
    End Property
End Class

Public Class Recipient
    Public Name As String
    Public Address As String
End Class
