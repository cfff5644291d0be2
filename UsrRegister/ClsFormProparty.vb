''' <summary>
''' Holds descriptive data about one form: a name, an integer key, the form object itself typed as
''' Object, and two Boolean flags. Each property is a plain get/set over its backing field with no
''' validation. Unset strings stay Nothing, the key stays 0 and the flags stay False. No member here
''' opens, shows or disposes the form object.
''' </summary>
Public Class ClsFormProparty
    Public Property pFormNm() As String
        Get
            Return m_pFormNm
        End Get
        Set(ByVal value As String)
            m_pFormNm = value
        End Set
    End Property
    Private m_pFormNm As String
    Public Property pFormKey() As Integer
        Get
            Return m_pFormKey
        End Get
        Set(ByVal value As Integer)
            m_pFormKey = value
        End Set
    End Property
    Private m_pFormKey As Integer
    Public Property pFormObj() As Object
        Get
            Return m_pFormObj
        End Get
        Set(ByVal value As Object)
            m_pFormObj = value
        End Set
    End Property
    Private m_pFormObj As Object
    Public Property pIsModel() As Boolean
        Get
            Return m_pIsModel
        End Get
        Set(ByVal value As Boolean)
            m_pIsModel = value
        End Set
    End Property
    Private m_pIsModel As Boolean

    Public Property pIsMdi() As Boolean
        Get
            Return m_pIsMdi
        End Get
        Set(ByVal value As Boolean)
            m_pIsMdi = value
        End Set
    End Property
    Private m_pIsMdi As Boolean
End Class
