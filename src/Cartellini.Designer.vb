'''<summary>
'''Represents a strongly typed in-memory cache of the labels one preview prints, a row per label.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class Cartellini
    Inherits Global.System.Data.DataSet
    
    Private tableCartellino As CartellinoDataTable
    
    Public Sub New()
        MyBase.New
        Me.DataSetName = "Cartellini"
        Me.tableCartellino = New CartellinoDataTable()
        MyBase.Tables.Add(Me.tableCartellino)
    End Sub
    
    Public ReadOnly Property Cartellino() As CartellinoDataTable
        Get
            Return Me.tableCartellino
        End Get
    End Property
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class CartellinoDataTable
        Inherits Global.System.Data.TypedTableBase(Of CartellinoRow)
        
        Public Sub New()
            MyBase.New
            Me.TableName = "Cartellino"
            MyBase.Columns.Add("NumCartellini", GetType(Long))
            MyBase.Columns.Add("TextCartellino", GetType(String))
            MyBase.Columns.Add("ChSize", GetType(Integer))
            MyBase.Columns.Add("Color", GetType(String))
            MyBase.Columns.Add("Font", GetType(String))
            MyBase.Columns.Add("Style", GetType(String))
            MyBase.Columns.Add("DummyReturn", GetType(Integer))
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CartellinoRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CartellinoRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class CartellinoRow
        Inherits Global.System.Data.DataRow
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
        
        Public Property NumCartellini() As Long
            Get
                Return CType(Me("NumCartellini"),Long)
            End Get
            Set
                Me("NumCartellini") = value
            End Set
        End Property
        
        Public Property TextCartellino() As String
            Get
                Return CType(Me("TextCartellino"),String)
            End Get
            Set
                Me("TextCartellino") = value
            End Set
        End Property
        
        Public Property ChSize() As Integer
            Get
                Return CType(Me("ChSize"),Integer)
            End Get
            Set
                Me("ChSize") = value
            End Set
        End Property
        
        Public Property Color() As String
            Get
                Return CType(Me("Color"),String)
            End Get
            Set
                Me("Color") = value
            End Set
        End Property
        
        Public Property Font() As String
            Get
                Return CType(Me("Font"),String)
            End Get
            Set
                Me("Font") = value
            End Set
        End Property
        
        Public Property Style() As String
            Get
                Return CType(Me("Style"),String)
            End Get
            Set
                Me("Style") = value
            End Set
        End Property
        
        Public Property DummyReturn() As Integer
            Get
                Return CType(Me("DummyReturn"),Integer)
            End Get
            Set
                Me("DummyReturn") = value
            End Set
        End Property
    End Class
End Class
