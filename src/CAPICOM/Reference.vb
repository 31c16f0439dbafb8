' Declares the COM certificate-store types the program calls: enums that name certificate fields,
' store locations and open modes, and interfaces for a store and its certificate collection. The
' members support opening a store with a location, a store name and a mode, reading its
' Certificates collection, indexing or enumerating that collection, and closing the store. Each
' interface is a type-identified COM import, so it is matched to the native type by its GUID.
' Member order fixes which native method a call reaches, so reordering or inserting members
' changes what gets invoked.
Imports ReturnForm52A
Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Global.CAPICOM
    
    ''' <summary>
    ''' Each value selects one name field from either the subject or the issuer of a certificate.
    ''' Even values are subject fields, and the next odd value is the same field for the issuer; for
    ''' example, 4 is the subject UPN and 5 is the issuer UPN.
    ''' </summary>
    <System.Runtime.InteropServices.TypeIdentifierAttribute("bd26b198-ee42-4725-9b23-afa912434229", "CAPICOM.CAPICOM_CERT_INFO_TYPE")>  _
    Public Enum CAPICOM_CERT_INFO_TYPE
        CAPICOM_CERT_INFO_SUBJECT_SIMPLE_NAME = 0
        CAPICOM_CERT_INFO_ISSUER_SIMPLE_NAME = 1
        CAPICOM_CERT_INFO_SUBJECT_EMAIL_NAME = 2
        CAPICOM_CERT_INFO_ISSUER_EMAIL_NAME = 3
        CAPICOM_CERT_INFO_SUBJECT_UPN = 4
        CAPICOM_CERT_INFO_ISSUER_UPN = 5
        CAPICOM_CERT_INFO_SUBJECT_DNS_NAME = 6
        CAPICOM_CERT_INFO_ISSUER_DNS_NAME = 7
    End Enum
    
    ''' <summary>
    ''' These values cross the interop boundary as plain integers, so they must stay equal to the
    ''' COM library's own values. Value 0 names an in-memory store rather than a named system store.
    ''' </summary>
    <System.Runtime.InteropServices.TypeIdentifierAttribute("bd26b198-ee42-4725-9b23-afa912434229", "CAPICOM.CAPICOM_STORE_LOCATION")>  _
    Public Enum CAPICOM_STORE_LOCATION
        CAPICOM_MEMORY_STORE = 0
        CAPICOM_LOCAL_MACHINE_STORE = 1
        CAPICOM_CURRENT_USER_STORE = 2
        CAPICOM_ACTIVE_DIRECTORY_USER_STORE = 3
        CAPICOM_SMART_CARD_USER_STORE = 4
    End Enum
    
    <System.Runtime.InteropServices.TypeIdentifierAttribute("bd26b198-ee42-4725-9b23-afa912434229", "CAPICOM.CAPICOM_STORE_OPEN_MODE")>  _
    Public Enum CAPICOM_STORE_OPEN_MODE
        CAPICOM_STORE_OPEN_READ_ONLY = 0
        CAPICOM_STORE_OPEN_READ_WRITE = 1
        CAPICOM_STORE_OPEN_MAXIMUM_ALLOWED = 2
        ''' <summary>
        ''' 128 and 256 are single bits above the base modes 0 to 2. A combined value such as
        ''' READ_WRITE Or EXISTING_ONLY = 1 + 128 = 129 keeps both parts recoverable.
        ''' </summary>
        CAPICOM_STORE_OPEN_EXISTING_ONLY = 128
        CAPICOM_STORE_OPEN_INCLUDE_ARCHIVED = 256
    End Enum
    
    ''' <summary>
    ''' Because it inherits IEnumerable, For Each can walk the collection through GetEnumerator.
    ''' </summary>
    <System.Runtime.InteropServices.ComImportAttribute(),  _
     System.Runtime.InteropServices.GuidAttribute("68646716-BDA0-4046-AB82-4444BC93B84A"),  _
     System.Runtime.InteropServices.TypeIdentifierAttribute()>  _
    Public Interface ICertificates
        Inherits System.Collections.IEnumerable
        
        ''' <summary>
        ''' DispId 0 makes Item the default member, so Certificates(i) and Certificates.Item(i) are
        ''' the same call. The element arrives as a VARIANT and is exposed as Object, so the caller
        ''' casts it to the type it expects.
        ''' </summary>
        <System.Runtime.InteropServices.DispIdAttribute(0)>  _
        Default ReadOnly Property Item(<System.Runtime.InteropServices.InAttribute()> ByVal Index As Integer) As <System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Struct)> Object
        
        ''' <summary>
        ''' DispId -4 marks the standard new-enum member. The custom marshaler wraps the returned
        ''' COM enumerator in a .NET IEnumerator so managed loops can consume it.
        ''' </summary>
        <System.Runtime.InteropServices.DispIdAttribute(-4)>  _
        Function GetEnumerator() As <System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType:="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, "& _ 
            "CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50"& _ 
            "a3a")> System.Collections.IEnumerator
    End Interface
    
    <System.Runtime.InteropServices.ComImportAttribute(),  _
     System.Reflection.DefaultMemberAttribute("Certificates"),  _
     System.Runtime.InteropServices.GuidAttribute("E860EF75-1B63-4254-AF47-960DAA3DD337"),  _
     System.Runtime.InteropServices.TypeIdentifierAttribute()>  _
    Public Interface IStore
        
        <System.Runtime.InteropServices.DispIdAttribute(0)>  _
        ReadOnly Property Certificates() As <System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)> CAPICOM.ICertificates
    End Interface
    
    <System.Runtime.InteropServices.ComImportAttribute(),  _
     System.Runtime.InteropServices.GuidAttribute("4DA6ABC4-BDCD-4317-B650-262075B93A9C"),  _
     System.Reflection.DefaultMemberAttribute("Certificates"),  _
     System.Runtime.InteropServices.TypeIdentifierAttribute()>  _
    Public Interface IStore2
        Inherits CAPICOM.IStore
        
        ''' <summary>
        ''' Shadows re-declares Certificates so IStore2 has its own slot for it. A call made through
        ''' an IStore2 reference uses this declaration rather than the one in IStore.
        ''' </summary>
        <System.Runtime.InteropServices.DispIdAttribute(0)>  _
        Shadows ReadOnly Property Certificates() As <System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)> CAPICOM.ICertificates
    End Interface
    
    <System.Runtime.InteropServices.ComImportAttribute(),  _
     System.Runtime.InteropServices.GuidAttribute("F701F8EC-31C7-48FB-B621-5DE417C3A607"),  _
     System.Reflection.DefaultMemberAttribute("Certificates"),  _
     System.Runtime.InteropServices.TypeIdentifierAttribute()>  _
    Public Interface IStore3
        Inherits CAPICOM.IStore2
        
        <System.Runtime.InteropServices.DispIdAttribute(0)>  _
        Shadows ReadOnly Property Certificates() As <System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.Interface)> CAPICOM.ICertificates
        
        ''' <summary>
        ''' All three arguments are optional. Open() with no arguments opens the current user's
        ''' store named My as read-only. StoreName is marshaled as a BSTR.
        ''' </summary>
        <System.Runtime.InteropServices.DispIdAttribute(1)>  _
         Sub Open(<System.Runtime.InteropServices.InAttribute()>  _
                  Optional ByVal StoreLocation As CAPICOM_STORE_LOCATION = CAPICOM_STORE_LOCATION.CAPICOM_CURRENT_USER_STORE, <System.Runtime.InteropServices.InAttribute(),  _
                  System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)>  _
                  Optional ByVal StoreName As String = "My", <System.Runtime.InteropServices.InAttribute()>  _
                  Optional ByVal OpenMode As CAPICOM_STORE_OPEN_MODE = CAPICOM_STORE_OPEN_MODE.CAPICOM_STORE_OPEN_READ_ONLY)
        
        ''' <summary>
        ''' Dispatch IDs here need not be consecutive, but each must match the ID of the same member
        ''' on the COM type.
        ''' </summary>
        <System.Runtime.InteropServices.DispIdAttribute(10)>  _
         Sub Close()
    End Interface
End Namespace
