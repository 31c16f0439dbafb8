' STAND-IN for CAPICOM, Microsoft's COM library for certificates (Windows only). Store implements
' the IStore3 of src/CAPICOM/Reference.vb over .NET's X509Store; Certificate wraps an
' X509Certificate2. Only the members that the program calls.

Namespace Global.CAPICOM

    Public Class Store
        Implements IStore3

        Private OpenedStore As X509Store
        Private Items As Certificates

        Public ReadOnly Property Certificates As ICertificates Implements IStore3.Certificates, IStore2.Certificates, IStore.Certificates
            Get
                Return Items
            End Get
        End Property

        Public Sub Open(Optional ByVal StoreLocation As CAPICOM_STORE_LOCATION = CAPICOM_STORE_LOCATION.CAPICOM_CURRENT_USER_STORE, Optional ByVal StoreName As String = "My", Optional ByVal OpenMode As CAPICOM_STORE_OPEN_MODE = CAPICOM_STORE_OPEN_MODE.CAPICOM_STORE_OPEN_READ_ONLY) Implements IStore3.Open
            ' Any location other than the local machine opens the current user's store here, where
            ' CAPICOM would open a memory, Active Directory or smart-card store for those
            ' locations.
            Dim location As StoreLocation = If(StoreLocation = CAPICOM_STORE_LOCATION.CAPICOM_LOCAL_MACHINE_STORE, X509Certificates.StoreLocation.LocalMachine, X509Certificates.StoreLocation.CurrentUser)
            OpenedStore = New X509Store(StoreName, location)
            ' Every mode that is not exactly read-only opens read-write, including read-only
            ' combined with other CAPICOM open flags.
            OpenedStore.Open(If(OpenMode = CAPICOM_STORE_OPEN_MODE.CAPICOM_STORE_OPEN_READ_ONLY, OpenFlags.ReadOnly, OpenFlags.ReadWrite))
            Items = New Certificates(OpenedStore.Certificates)
        End Sub

        Public Sub Close() Implements IStore3.Close
            OpenedStore.Close()
        End Sub
    End Class

    Public Class Certificates
        Implements ICertificates

        Private ReadOnly List As New List(Of Certificate)

        Friend Sub New(ByVal Source As X509Certificate2Collection)
            For Each Cert As X509Certificate2 In Source
                List.Add(New Certificate(Cert))
            Next
        End Sub

        ''' <summary>
        ''' As in COM, the first certificate is number 1.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal Index As Integer) As Object Implements ICertificates.Item
            Get
                Return List(Index - 1)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements ICertificates.GetEnumerator, IEnumerable.GetEnumerator
            Return List.GetEnumerator()
        End Function
    End Class

    Public Class Certificate
        Private ReadOnly Cert As X509Certificate2

        Friend Sub New(ByVal Cert As X509Certificate2)
            Me.Cert = Cert
        End Sub

        ''' <summary>
        ''' Even info types name the subject, odd ones the issuer; each pair asks for the simple,
        ''' e-mail, UPN or DNS name in turn.
        ''' </summary>
        Public Function GetInfo(ByVal InfoType As CAPICOM_CERT_INFO_TYPE) As String
            Dim NameTypes() As X509NameType = {X509NameType.SimpleName, X509NameType.EmailName, X509NameType.UpnName, X509NameType.DnsName}
            Return Cert.GetNameInfo(NameTypes(InfoType \ 2), InfoType Mod 2 = 1)
        End Function

        Public ReadOnly Property SerialNumber As String
            Get
                Return Cert.SerialNumber
            End Get
        End Property

        Public ReadOnly Property Thumbprint As String
            Get
                Return Cert.Thumbprint
            End Get
        End Property

        Public ReadOnly Property ValidFromDate As Date
            Get
                Return Cert.NotBefore
            End Get
        End Property

        Public ReadOnly Property ValidToDate As Date
            Get
                Return Cert.NotAfter
            End Get
        End Property
    End Class

End Namespace
