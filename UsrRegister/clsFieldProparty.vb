' Describes one data field for form-driven code: table and column names, data type, bound control,
' combo-box source settings, grid column layout and several save and validate flags. Most members
' are plain get/set pairs. pFldName and pControlNm, however, consult a private ClsExpire instance
' on every access. Once Expire_Check returns True, pFldName reads as "" and also stores "" in
' place of the value. pControlNm then reads as Nothing, although its setter still stores the
' value. Code that builds names or binds controls from these objects therefore receives empty
' results after that point.
Imports VB = Microsoft.VisualBasic
Public Class clsFieldProparty

    Public Property pComboValueType() As Integer
        Get
            Return m_pComboValueType
        End Get
        Set(ByVal value As Integer)
            m_pComboValueType = value
        End Set
    End Property
    Private m_pComboValueType As Integer
    Public Property pTblName() As String
        Get
            Return m_TblName
        End Get
        Set(ByVal value As String)
            m_TblName = value
        End Set
    End Property
    Public Property pFldName() As String
        Get
            ' Expire_Check reparses dates on every call; if that parse throws, it yields False and
            ' the stored name is returned.
            If Not clsExp.Expire_Check Then
                Return m_FldName
            Else
                Return ""
            End If
        End Get
        Set(ByVal value As String)
            ' After expiry the incoming value is discarded and "" is stored, so the name stays
            ' lost even if a later check returns False.
            If Not clsExp.Expire_Check Then
                m_FldName = value
            Else
                m_FldName = ""
            End If
        End Set
    End Property
    Public Property pDataType() As String
        Get
            Return m_DataType
        End Get
        Set(ByVal value As String)
            m_DataType = value
        End Set
    End Property
    ''' <summary>
    ''' One declaration backs pDataType, pFldName and pTblName; all three start as Nothing.
    ''' </summary>
    Private m_DataType, m_FldName, m_TblName As String
    Public Property pReplaceStr() As Boolean
        Get
            Return m_pReplaceStr
        End Get
        Set(ByVal value As Boolean)
            m_pReplaceStr = value
        End Set
    End Property
    Private m_pReplaceStr As Boolean
    Public Property pCheckDuplicate() As Boolean
        Get
            Return m_pCheckDuplicate
        End Get
        Set(ByVal value As Boolean)
            m_pCheckDuplicate = value
        End Set
    End Property
    Private m_pCheckDuplicate As Boolean
    Public Property pUpdatFld() As Boolean
        Get
            Return m_pUpdatFld
        End Get
        Set(ByVal value As Boolean)
            m_pUpdatFld = value
        End Set
    End Property
    Private m_pUpdatFld As Boolean
    Public Property pControlNm() As Object
        Get
            ' Only the getter is gated here. The setter stores unconditionally, so the control
            ' reappears whenever Expire_Check returns False again.
            If Not clsExp.Expire_Check Then
                Return m_pControlNm
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal value As Object)
            m_pControlNm = value
        End Set
    End Property
    Private m_pControlNm As Object

    Public Property pSaveFld() As Boolean
        Get
            Return m_pSaveFld
        End Get
        Set(ByVal value As Boolean)
            m_pSaveFld = value
        End Set
    End Property
    Private m_pSaveFld As Boolean
    Public Property pCheckEmpty() As Boolean
        Get
            Return m_pCheckEmpty
        End Get
        Set(ByVal value As Boolean)
            m_pCheckEmpty = value
        End Set
    End Property
    Private m_pCheckEmpty As Boolean
    ''' <summary>
    ''' Integer with no range check; the blank line in the setter has no effect.
    ''' </summary>
    Public Property pColType() As Integer
        Get
            Return m_pColType
        End Get
        Set(ByVal value As Integer)
            m_pColType = value

        End Set
    End Property
    Private m_pColType As Integer

    Public Property pFormFieldType() As Integer
        Get
            Return m_pFormFieldType
        End Get
        Set(ByVal value As Integer)
            m_pFormFieldType = value
        End Set
    End Property
    Private m_pFormFieldType As Integer
    ''' <summary>
    ''' The combo settings pCmbTabelNm, pCmbDisplayMember, pCmbValueMember and pCmbWhereCondition
    ''' are stored as given. No code in this class checks them or joins them into a query.
    ''' </summary>
    Public Property pCmbTabelNm() As String
        Get
            Return m_pCmbTabelNm
        End Get
        Set(ByVal value As String)
            m_pCmbTabelNm = value
        End Set
    End Property
    Private m_pCmbTabelNm As String
    Public Property pCmbDisplayMember() As String
        Get
            Return m_pCmbDisplayMember
        End Get
        Set(ByVal value As String)
            m_pCmbDisplayMember = value
        End Set
    End Property
    Private m_pCmbDisplayMember As String
    Public Property pCmbValueMember() As String
        Get
            Return m_pCmbValueMember
        End Get
        Set(ByVal value As String)
            m_pCmbValueMember = value
        End Set
    End Property
    Private m_pCmbValueMember As String
    Public Property pCmbWhereCondition() As String
        Get
            Return m_pCmbWhereCondition
        End Get
        Set(ByVal value As String)
            m_pCmbWhereCondition = value
        End Set
    End Property
    Private m_pCmbWhereCondition As String


    ''' <summary>
    ''' Width stored as any Integer, 0 until set; nothing here applies it to a column.
    ''' </summary>
    Public Property pColWidth() As Integer
        Get
            Return m_pColWidth
        End Get
        Set(ByVal value As Integer)
            m_pColWidth = value
        End Set
    End Property
    Private m_pColWidth As Integer
    ''' <summary>
    ''' A single string kept unsplit and separate from the table-based combo settings.
    ''' </summary>
    Public Property pCmbList() As String
        Get
            Return m_pCmbList
        End Get
        Set(ByVal value As String)
            m_pCmbList = value
        End Set
    End Property
    Private m_pCmbList As String

    Public Property pColHeaderText() As String
        Get
            Return m_pColHeaderText
        End Get
        Set(ByVal value As String)
            m_pColHeaderText = value
        End Set
    End Property
    Private m_pColHeaderText As String
    ''' <summary>
    ''' Integer with no range check; its meaning is not enforced in this class.
    ''' </summary>
    Public Property pDeleteForPkFk() As Integer
        Get
            Return m_pDeleteForPkFk
        End Get
        Set(ByVal value As Integer)
            m_pDeleteForPkFk = value
        End Set
    End Property
    Private m_pDeleteForPkFk As Integer
    ''' <summary>
    ''' Integer with no range check; it stays 0 until set and does not limit the length of any
    ''' stored string here.
    ''' </summary>
    Public Property pMaxLen() As Integer
        Get
            Return m_pMaxLen
        End Get
        Set(ByVal value As Integer)
            m_pMaxLen = value
        End Set
    End Property
    Private m_pMaxLen As Integer
    ''' <summary>
    ''' Created with each field object, so every instance has its own ClsExpire. That class keeps no
    ''' state, so each check reads the clock afresh.
    ''' </summary>
    Private clsExp As New ClsExpire
End Class
