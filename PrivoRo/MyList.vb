''' <summary>
''' コンボボックスに結び付ける一項目: 表示名(Name)とコード(ItemData)
''' </summary>
Public Class MyList
    Private mName As String
    Private mItemData As Integer

    ''' <summary>
    ''' Both values are fixed once constructed, because the properties below are read-only and
    ''' nothing else assigns the fields.
    ''' </summary>
    Public Sub New(ByVal pName As String, ByVal pItemData As Integer)
        mName = pName
        mItemData = pItemData
    End Sub

    Public ReadOnly Property Name() As String
        Get
            Return mName
        End Get
    End Property

    ''' <summary>
    ''' Numeric code for the item, returned exactly as passed to the constructor.
    ''' </summary>
    Public ReadOnly Property ItemData() As Integer
        Get
            Return mItemData
        End Get
    End Property
End Class
