Option Strict Off
Option Explicit On

Partial Public Class SYTALIXDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class Run_FileDataTable
        Inherits Global.System.Data.TypedTableBase(Of Run_FileRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As SYTALIXDataSet = New SYTALIXDataSet()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "Run_FileDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class Boundary_ConditionsDataTable
        Inherits Global.System.Data.TypedTableBase(Of Boundary_ConditionsRow)
        
        Private columnNode1Rx As Global.System.Data.DataColumn
        
        Private columnValue1Rx As Global.System.Data.DataColumn
        
        Private columnNode1Ry As Global.System.Data.DataColumn
        
        Private columnValue1Ry As Global.System.Data.DataColumn
        
        Private columnNode1Uz As Global.System.Data.DataColumn
        
        Private columnValue1Uz As Global.System.Data.DataColumn
        
        Private columnNode2Rx As Global.System.Data.DataColumn
        
        Private columnValue2Rx As Global.System.Data.DataColumn
        
        Private columnNode2Ry As Global.System.Data.DataColumn
        
        Private columnValue2Ry As Global.System.Data.DataColumn
        
        Private columnNode2Uz As Global.System.Data.DataColumn
        
        Private columnValue2Uz As Global.System.Data.DataColumn
        
        Private columnNode3Rx As Global.System.Data.DataColumn
        
        Private columnValue3Rx As Global.System.Data.DataColumn
        
        Private columnNode3Ry As Global.System.Data.DataColumn
        
        Private columnValue3Ry As Global.System.Data.DataColumn
        
        Private columnNode3Uz As Global.System.Data.DataColumn
        
        Private columnValue3Uz As Global.System.Data.DataColumn
        
        Private columnBCNode1 As Global.System.Data.DataColumn
        
        Private columnBCNode2 As Global.System.Data.DataColumn
        
        Private columnBCNode3 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Boundary Conditions"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Node1RxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNode1Rx
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Value1RxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValue1Rx
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Node1RyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNode1Ry
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Value1RyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValue1Ry
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Node1UzColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNode1Uz
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Value1UzColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValue1Uz
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Node2RxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNode2Rx
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Value2RxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValue2Rx
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Node2RyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNode2Ry
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Value2RyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValue2Ry
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Node2UzColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNode2Uz
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Value2UzColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValue2Uz
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Node3RxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNode3Rx
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Value3RxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValue3Rx
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Node3RyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNode3Ry
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Value3RyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValue3Ry
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Node3UzColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNode3Uz
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Value3UzColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValue3Uz
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BCNode1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBCNode1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BCNode2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBCNode2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property BCNode3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnBCNode3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As Boundary_ConditionsRow
            Get
                Return CType(Me.Rows(index),Boundary_ConditionsRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Boundary_ConditionsRowChanging As Boundary_ConditionsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Boundary_ConditionsRowChanged As Boundary_ConditionsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Boundary_ConditionsRowDeleting As Boundary_ConditionsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Boundary_ConditionsRowDeleted As Boundary_ConditionsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddBoundary_ConditionsRow(ByVal row As Boundary_ConditionsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddBoundary_ConditionsRow( _
                    ByVal Node1Rx As String,  _
                    ByVal Value1Rx As String,  _
                    ByVal Node1Ry As String,  _
                    ByVal Value1Ry As String,  _
                    ByVal Node1Uz As String,  _
                    ByVal Value1Uz As String,  _
                    ByVal Node2Rx As String,  _
                    ByVal Value2Rx As String,  _
                    ByVal Node2Ry As String,  _
                    ByVal Value2Ry As String,  _
                    ByVal Node2Uz As String,  _
                    ByVal Value2Uz As String,  _
                    ByVal Node3Rx As String,  _
                    ByVal Value3Rx As String,  _
                    ByVal Node3Ry As String,  _
                    ByVal Value3Ry As String,  _
                    ByVal Node3Uz As String,  _
                    ByVal Value3Uz As String,  _
                    ByVal BCNode1 As String,  _
                    ByVal BCNode2 As String,  _
                    ByVal BCNode3 As String) As Boundary_ConditionsRow
            Dim rowBoundary_ConditionsRow As Boundary_ConditionsRow = CType(Me.NewRow,Boundary_ConditionsRow)
            Dim columnValuesArray() As Object = New Object() {Node1Rx, Value1Rx, Node1Ry, Value1Ry, Node1Uz, Value1Uz, Node2Rx, Value2Rx, Node2Ry, Value2Ry, Node2Uz, Value2Uz, Node3Rx, Value3Rx, Node3Ry, Value3Ry, Node3Uz, Value3Uz, BCNode1, BCNode2, BCNode3}
            rowBoundary_ConditionsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowBoundary_ConditionsRow)
            Return rowBoundary_ConditionsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Boundary_ConditionsDataTable = CType(MyBase.Clone,Boundary_ConditionsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Boundary_ConditionsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnNode1Rx = MyBase.Columns("Node1Rx")
            Me.columnValue1Rx = MyBase.Columns("Value1Rx")
            Me.columnNode1Ry = MyBase.Columns("Node1Ry")
            Me.columnValue1Ry = MyBase.Columns("Value1Ry")
            Me.columnNode1Uz = MyBase.Columns("Node1Uz")
            Me.columnValue1Uz = MyBase.Columns("Value1Uz")
            Me.columnNode2Rx = MyBase.Columns("Node2Rx")
            Me.columnValue2Rx = MyBase.Columns("Value2Rx")
            Me.columnNode2Ry = MyBase.Columns("Node2Ry")
            Me.columnValue2Ry = MyBase.Columns("Value2Ry")
            Me.columnNode2Uz = MyBase.Columns("Node2Uz")
            Me.columnValue2Uz = MyBase.Columns("Value2Uz")
            Me.columnNode3Rx = MyBase.Columns("Node3Rx")
            Me.columnValue3Rx = MyBase.Columns("Value3Rx")
            Me.columnNode3Ry = MyBase.Columns("Node3Ry")
            Me.columnValue3Ry = MyBase.Columns("Value3Ry")
            Me.columnNode3Uz = MyBase.Columns("Node3Uz")
            Me.columnValue3Uz = MyBase.Columns("Value3Uz")
            Me.columnBCNode1 = MyBase.Columns("BCNode1")
            Me.columnBCNode2 = MyBase.Columns("BCNode2")
            Me.columnBCNode3 = MyBase.Columns("BCNode3")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnNode1Rx = New Global.System.Data.DataColumn("Node1Rx", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNode1Rx)
            Me.columnValue1Rx = New Global.System.Data.DataColumn("Value1Rx", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValue1Rx)
            Me.columnNode1Ry = New Global.System.Data.DataColumn("Node1Ry", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNode1Ry)
            Me.columnValue1Ry = New Global.System.Data.DataColumn("Value1Ry", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValue1Ry)
            Me.columnNode1Uz = New Global.System.Data.DataColumn("Node1Uz", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNode1Uz)
            Me.columnValue1Uz = New Global.System.Data.DataColumn("Value1Uz", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValue1Uz)
            Me.columnNode2Rx = New Global.System.Data.DataColumn("Node2Rx", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNode2Rx)
            Me.columnValue2Rx = New Global.System.Data.DataColumn("Value2Rx", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValue2Rx)
            Me.columnNode2Ry = New Global.System.Data.DataColumn("Node2Ry", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNode2Ry)
            Me.columnValue2Ry = New Global.System.Data.DataColumn("Value2Ry", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValue2Ry)
            Me.columnNode2Uz = New Global.System.Data.DataColumn("Node2Uz", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNode2Uz)
            Me.columnValue2Uz = New Global.System.Data.DataColumn("Value2Uz", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValue2Uz)
            Me.columnNode3Rx = New Global.System.Data.DataColumn("Node3Rx", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNode3Rx)
            Me.columnValue3Rx = New Global.System.Data.DataColumn("Value3Rx", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValue3Rx)
            Me.columnNode3Ry = New Global.System.Data.DataColumn("Node3Ry", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNode3Ry)
            Me.columnValue3Ry = New Global.System.Data.DataColumn("Value3Ry", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValue3Ry)
            Me.columnNode3Uz = New Global.System.Data.DataColumn("Node3Uz", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNode3Uz)
            Me.columnValue3Uz = New Global.System.Data.DataColumn("Value3Uz", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValue3Uz)
            Me.columnBCNode1 = New Global.System.Data.DataColumn("BCNode1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBCNode1)
            Me.columnBCNode2 = New Global.System.Data.DataColumn("BCNode2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBCNode2)
            Me.columnBCNode3 = New Global.System.Data.DataColumn("BCNode3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBCNode3)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewBoundary_ConditionsRow() As Boundary_ConditionsRow
            Return CType(Me.NewRow,Boundary_ConditionsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Boundary_ConditionsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Boundary_ConditionsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.Boundary_ConditionsRowChangedEvent) Is Nothing) Then
                RaiseEvent Boundary_ConditionsRowChanged(Me, New Boundary_ConditionsRowChangeEvent(CType(e.Row,Boundary_ConditionsRow), e.Action))
            End If
        End Sub
        
    End Class
    
End Class
