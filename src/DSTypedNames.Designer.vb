'''<summary>
'''Represents a strongly typed in-memory cache of an XML name directory: a Name element per user.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class DSTypedNames
    Inherits Global.System.Data.DataSet
    
    Private tableName As NameDataTable
    
    Public Sub New()
        MyBase.New
        Me.DataSetName = "DSTypedNames"
        Me.tableName = New NameDataTable()
        MyBase.Tables.Add(Me.tableName)
    End Sub
    
    Public ReadOnly Property Name() As NameDataTable
        Get
            Return Me.tableName
        End Get
    End Property
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class NameDataTable
        Inherits Global.System.Data.TypedTableBase(Of NameRow)
        
        Public Sub New()
            MyBase.New
            Me.TableName = "Name"
            MyBase.Columns.Add("Utente", GetType(String))
        End Sub
        
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New NameRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(NameRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class NameRow
        Inherits Global.System.Data.DataRow
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
        
        Public Property Utente() As String
            Get
                Return CType(Me("Utente"),String)
            End Get
            Set
                Me("Utente") = value
            End Set
        End Property
    End Class
End Class
