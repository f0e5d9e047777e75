' Stand-in for Microsoft.WindowsMobile.PocketOutlook: the Outlook contacts live in
' device/contacts.txt, sent texts in device/sms-sent.txt and sent mail in device/mail-sent.txt.
Namespace Microsoft.WindowsMobile.PocketOutlook

    Public Class OutlookSession
        Implements IDisposable

        Public ReadOnly Contacts As New ContactFolder
        ''' <summary>
        ''' This is a fixed list holding one account named "Outlook E-mail"; on a device the list
        ''' holds the accounts set up there.
        ''' </summary>
        Public ReadOnly EmailAccounts As New List(Of EmailAccount)({New EmailAccount("Outlook E-mail")})

        ''' <summary>
        ''' This is empty here because there is no store to release; each new session reads
        ''' contacts.txt again when its ContactCollection is made.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class ContactFolder
        Public ReadOnly Items As New ContactCollection
    End Class

    ''' <summary>
    ''' Read from contacts.txt when made; Add and Update write the file again. One contact a line,
    ''' its fields split by tabs: FileAs, FirstName, LastName, MobileTelephoneNumber, CompanyName,
    ''' Nickname, Email1Address, Categories, Body (a line break in Body is written \n).
    ''' </summary>
    Public Class ContactCollection
        Private ReadOnly mItems As New List(Of Contact)

        Friend Sub New()
            If Not File.Exists(DevicePath("contacts.txt")) Then Exit Sub
            For Each vLine As String In File.ReadAllLines(DevicePath("contacts.txt"))
                If Len(Trim(vLine)) > 0 Then
                    Dim f() As String = Split(vLine & New String(CChar(vbTab), 8), vbTab)
                    mItems.Add(New Contact With {.FileAs = f(0), .FirstName = f(1), .LastName = f(2), .MobileTelephoneNumber = f(3), .CompanyName = f(4), .Nickname = f(5), .Email1Address = f(6), .Categories = f(7), .Body = Replace(f(8), "\n", vbCrLf), .Owner = Me})
                End If
            Next
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return mItems.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As Contact
            Get
                Return mItems(index)
            End Get
        End Property

        Public Sub Add(ByVal item As Contact)
            item.Owner = Me
            mItems.Add(item)
            Save()
        End Sub

        Friend Sub Save()
            File.WriteAllLines(DevicePath("contacts.txt"), mItems.ConvertAll(Function(c) Join(Array.ConvertAll(
                {c.FileAs, c.FirstName, c.LastName, c.MobileTelephoneNumber, c.CompanyName, c.Nickname, c.Email1Address, c.Categories, c.Body},
                Function(s) Replace(Replace(Replace(s & "", vbCrLf, "\n"), vbLf, "\n"), vbTab, " ")), vbTab)))
        End Sub
    End Class

    Public MustInherit Class PimItem
        Public MustOverride Sub ShowDialog()
    End Class

    Public Class Contact
        Inherits PimItem

        Public FileAs, FirstName, LastName, CompanyName, MobileTelephoneNumber, Nickname, Body, Categories, Email1Address As String
        Friend Owner As ContactCollection

        Public Sub Update()
            Owner.Save()
        End Sub

        ''' <summary>The device's contact card: here a plain dialog with the contact's fields.</summary>
        Public Overrides Sub ShowDialog()
            System.Windows.Forms.MessageBox.Show("Mobile: " & MobileTelephoneNumber & vbCrLf & "Company: " & CompanyName & vbCrLf &
                "Nickname: " & Nickname & vbCrLf & "E-mail: " & Email1Address & vbCrLf & "Categories: " & Categories & vbCrLf & Body, FileAs)
        End Sub
    End Class

    Public Class Recipient
        Public Name, Address As String

        Public Sub New(ByVal address As String)
            Me.Address = address
        End Sub

        Public Sub New(ByVal name As String, ByVal address As String)
            Me.Name = name
            Me.Address = address
        End Sub
    End Class

    Public Class SmsMessage
        Public Body As String
        Public From As Recipient
        Public Received As DateTime
        Private ReadOnly mTo As String

        Public Sub New(ByVal [to] As String, ByVal body As String)
            mTo = [to]
            Me.Body = body
        End Sub

        Public Sub Send()
            Append("sms-sent.txt", mTo, Body)
        End Sub
    End Class

    Public Class EmailAccount
        Public ReadOnly Name As String

        Friend Sub New(ByVal name As String)
            Me.Name = name
        End Sub
    End Class

    Public Class EmailMessage
        Public ReadOnly [To] As New List(Of Recipient)
        Public Subject, BodyText As String

        Public Sub Send(ByVal account As EmailAccount)
            Append("mail-sent.txt", account.Name, String.Join(";", [To].ConvertAll(Function(r) r.Address)), Subject, BodyText)
        End Sub
    End Class

End Namespace
