''' <summary>
''' Holds four text values (Item, ReqQty, Remarks and AppStatus), each as a read-write property over
''' its own private field with no validation or conversion; every field is Nothing until its
''' property is set.
''' </summary>
Public Class RemarksList
    Private _Item As String
    Public Property Item() As String
        Get
            Return _Item
        End Get
        Set(ByVal value As String)
            _Item = value
        End Set
    End Property

    Private _ReqQty As String
    ''' <summary>
    ''' The quantity is kept as a String, so any text, including non-numeric values, is stored
    ''' unchanged.
    ''' </summary>
    Public Property ReqQty() As String
        Get
            Return _ReqQty
        End Get
        Set(ByVal value As String)
            _ReqQty = value
        End Set
    End Property

    Private _Remarks As String
    Public Property Remarks() As String
        Get
            Return _Remarks
        End Get
        Set(ByVal value As String)
            _Remarks = value
        End Set
    End Property

    Private _AppStatus As String
    Public Property AppStatus() As String
        Get
            Return _AppStatus
        End Get
        Set(ByVal value As String)
            _AppStatus = value
        End Set
    End Property


End Class
