' Stand-in for AutoCAD's Autodesk.AutoCAD.DatabaseServices: an in-memory drawing database with its
' symbol tables, block table records, ids and handles, transactions, XData and cloning.
' Entities are in Entities.vb.
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.GraphicsInterface

Namespace Autodesk.AutoCAD.DatabaseServices
    ''' <summary>
    ''' Imitates the AutoCAD drawing database in memory: each object gets a handle when it is
    ''' registered to a Database, and an ObjectId points straight at its object.
    ''' </summary>
    Public Enum OpenMode
        ForRead = 0
        ForWrite = 1
        ForNotify = 2
    End Enum

    Public Enum DuplicateRecordCloning
        Ignore = 1
        Replace = 2
    End Enum

    Public Enum DxfCode
        ExtendedDataAsciiString = 1000
        ExtendedDataRegAppName = 1001
    End Enum

    Public Structure Handle
        Public ReadOnly Value As Long
        Public Sub New(value As Long)
            Me.Value = value
        End Sub
        Public Overrides Function ToString() As String
            Return Value.ToString("X")
        End Function
    End Structure

    Public Structure ObjectId
        Friend ReadOnly Obj As DBObject
        Friend Sub New(obj As DBObject)
            Me.Obj = obj
        End Sub
        Public Shared ReadOnly Property Null As ObjectId
            Get
                Return New ObjectId
            End Get
        End Property
        Public ReadOnly Property Handle As Handle
            Get
                Return If(Obj Is Nothing, New Handle(0), Obj.Handle)
            End Get
        End Property
        Public ReadOnly Property IsNull As Boolean
            Get
                Return Obj Is Nothing
            End Get
        End Property
        ''' <summary>
        ''' The mode is ignored and no transaction is needed, because the object itself is returned;
        ''' AutoCAD opens it through the top transaction and throws when there is none.
        ''' </summary>
        Public Function GetObject(mode As OpenMode) As DBObject
            If Obj Is Nothing Then Throw New Runtime.Exception("eNullObjectId")
            Return Obj
        End Function
        Public Shared Operator =(a As ObjectId, b As ObjectId) As Boolean
            Return a.Obj Is b.Obj
        End Operator
        Public Shared Operator <>(a As ObjectId, b As ObjectId) As Boolean
            Return a.Obj IsNot b.Obj
        End Operator
        Public Overrides Function ToString() As String
            Return "(" & Handle.ToString() & ")"
        End Function
    End Structure

    Public Class ObjectIdCollection
        Inherits ObjectModel.Collection(Of ObjectId)
        Public Sub New()
        End Sub
        Public Sub New(ids As ObjectId())
            MyBase.New(ids.ToList())
        End Sub
    End Class

    Public Class DBObjectCollection
        Inherits ObjectModel.Collection(Of DBObject)
    End Class

    Public Structure TypedValue
        Public ReadOnly TypeCode As Short, Value As Object
        Public Sub New(typeCode As Integer, value As Object)
            Me.TypeCode = CShort(typeCode) : Me.Value = value
        End Sub
    End Structure

    Public Class ResultBuffer
        Implements IEnumerable, IDisposable
        Friend ReadOnly Values As New List(Of TypedValue)
        Public Sub New(ParamArray values As TypedValue())
            Me.Values.AddRange(values)
        End Sub
        Public Function GetEnumerator() As ResultBufferEnumerator
            Return New ResultBufferEnumerator(Values)
        End Function
        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class ResultBufferEnumerator
        Implements IEnumerator
        Private ReadOnly values As List(Of TypedValue)
        Private i As Integer = -1
        Friend Sub New(values As List(Of TypedValue))
            Me.values = values
        End Sub
        Public ReadOnly Property Current As TypedValue
            Get
                Return values(i)
            End Get
        End Property
        Private ReadOnly Property Current1 As Object Implements IEnumerator.Current
            Get
                Return Current
            End Get
        End Property
        Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
            i += 1
            Return i < values.Count
        End Function
        Public Sub Reset() Implements IEnumerator.Reset
            i = -1
        End Sub
    End Class

    Public Class IdPair
        Public ReadOnly Property Key As ObjectId
        Public ReadOnly Property Value As ObjectId
        Public ReadOnly Property IsCloned As Boolean
        Public ReadOnly Property IsPrimary As Boolean
        Friend Sub New(key As ObjectId, value As ObjectId, isCloned As Boolean, isPrimary As Boolean)
            Me.Key = key : Me.Value = value : Me.IsCloned = isCloned : Me.IsPrimary = isPrimary
        End Sub
    End Class

    Public Class IdMapping
        Implements IEnumerable(Of IdPair), IDisposable
        Friend ReadOnly Pairs As New List(Of IdPair)
        Public Function GetEnumerator() As IEnumerator(Of IdPair) Implements IEnumerable(Of IdPair).GetEnumerator
            Return Pairs.GetEnumerator()
        End Function
        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class DBObject
        Implements IDisposable
        Friend Db As Database
        Friend HandleValue As Long
        Friend Erased As Boolean
        Friend Owner As DBObject
        Friend XDataValues As New List(Of TypedValue)

        Public ReadOnly Property ObjectId As ObjectId
            Get
                Return If(Db Is Nothing, ObjectId.Null, New ObjectId(Me))
            End Get
        End Property
        Public ReadOnly Property Handle As Handle
            Get
                Return New Handle(HandleValue)
            End Get
        End Property
        ''' <summary>The XData of one registered application: its 1001 name and what follows it.</summary>
        Public Function GetXDataForApplication(name As String) As ResultBuffer
            Dim rb As ResultBuffer = Nothing
            For Each v In XDataValues
                If v.TypeCode = DxfCode.ExtendedDataRegAppName Then
                    If rb IsNot Nothing Then Exit For
                    If String.Equals(CStr(v.Value), name, StringComparison.OrdinalIgnoreCase) Then rb = New ResultBuffer
                End If
                If rb IsNot Nothing Then rb.Values.Add(v)
            Next
            Return rb
        End Function
        ''' <summary>Setting XData replaces the sections of the applications the buffer names.</summary>
        Public Property XData As ResultBuffer
            Get
                Return If(XDataValues.Count = 0, Nothing, New ResultBuffer(XDataValues.ToArray()))
            End Get
            Set(value As ResultBuffer)
                ' Any application name is accepted here, whereas AutoCAD throws when the name is
                ' not in the RegApp table.
                Dim names = value.Values.Where(Function(v) v.TypeCode = DxfCode.ExtendedDataRegAppName).Select(Function(v) CStr(v.Value).ToUpperInvariant()).ToList()
                Dim kept As New List(Of TypedValue), keep = True
                For Each v In XDataValues
                    If v.TypeCode = DxfCode.ExtendedDataRegAppName Then keep = Not names.Contains(CStr(v.Value).ToUpperInvariant())
                    If keep Then kept.Add(v)
                Next
                kept.AddRange(value.Values)
                XDataValues = kept
            End Set
        End Property
        Public Sub [Erase]()
            Erased = True
        End Sub
        ''' <summary>
        ''' Does nothing, because the stub has no open modes; AutoCAD upgrades an object opened for
        ''' read to write.
        ''' </summary>
        Public Sub UpgradeOpen()
        End Sub
        ''' <summary>A copy that belongs to no database.</summary>
        Public Overridable Function Clone() As Object
            Dim c = CType(MemberwiseClone(), DBObject)
            c.Db = Nothing : c.HandleValue = 0 : c.Owner = Nothing
            c.XDataValues = New List(Of TypedValue)(XDataValues)
            Return c
        End Function
        ''' <summary>The object's COM side.</summary>
        Public ReadOnly Property AcadObject As Object
            Get
                Return New Interop.AcadEntity(Me)
            End Get
        End Property
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class SymbolTableRecord
        Inherits DBObject
        Public Property Name As String = ""
    End Class

    Public Class SymbolTable
        Inherits DBObject
        Implements IEnumerable
        Friend ReadOnly Records As New List(Of SymbolTableRecord)
        Private Function Find(name As String) As SymbolTableRecord
            Return Records.FirstOrDefault(Function(r) Not r.Erased AndAlso String.Equals(r.Name, name, StringComparison.OrdinalIgnoreCase))
        End Function
        Public Function Has(name As String) As Boolean
            Return Find(name) IsNot Nothing
        End Function
        Public Function Has(id As ObjectId) As Boolean
            Return Records.Contains(TryCast(id.Obj, SymbolTableRecord))
        End Function
        Default Public ReadOnly Property Item(name As String) As ObjectId
            Get
                Dim r = Find(name)
                If r Is Nothing Then Throw New Runtime.Exception("eKeyNotFound: " & name)
                Return r.ObjectId
            End Get
        End Property
        Public Function Add(record As SymbolTableRecord) As ObjectId
            If String.IsNullOrEmpty(record.Name) Then Throw New Runtime.Exception("eInvalidInput: no name")
            If Has(record.Name) Then Throw New Runtime.Exception("eDuplicateRecordName: " & record.Name)
            Db.Register(record)
            record.Owner = Me
            Records.Add(record)
            Return record.ObjectId
        End Function
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Records.Where(Function(r) Not r.Erased).Select(Function(r) r.ObjectId).ToList().GetEnumerator()
        End Function
    End Class

    Public Class BlockTable
        Inherits SymbolTable
    End Class
    Public Class LayerTable
        Inherits SymbolTable
    End Class
    Public Class TextStyleTable
        Inherits SymbolTable
    End Class
    Public Class DimStyleTable
        Inherits SymbolTable
    End Class
    Public Class RegAppTable
        Inherits SymbolTable
    End Class
    Public Class LinetypeTable
        Inherits SymbolTable
    End Class

    Public Class BlockTableRecord
        Inherits SymbolTableRecord
        Implements IEnumerable
        Public Const ModelSpace As String = "*Model_Space"
        Friend ReadOnly Entities As New List(Of Entity)
        ''' <summary>The dynamic properties a reference to this block gets: name, value, allowed values.</summary>
        Friend ReadOnly DynamicProperties As New List(Of DynamicBlockReferenceProperty)
        Public Function AppendEntity(e As Entity) As ObjectId
            Db.Register(e)
            e.Owner = Me
            If e.Layer Is Nothing Then e.Layer = Db.LayerName(Db.Clayer)
            If TypeOf e Is BlockReference Then CType(e, BlockReference).AttributeCollection.Items.ForEach(Sub(a) Db.Register(a))
            Entities.Add(e)
            Return e.ObjectId
        End Function
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Entities.Where(Function(e) Not e.Erased).Select(Function(e) e.ObjectId).ToList().GetEnumerator()
        End Function
    End Class

    Public Class LayerTableRecord
        Inherits SymbolTableRecord
        Public Property Color As Colors.Color = Colors.Color.FromColorIndex(Colors.ColorMethod.ByAci, 7)
        Public Property IsPlottable As Boolean = True
        Public Property LinetypeObjectId As ObjectId
    End Class

    Public Class TextStyleTableRecord
        Inherits SymbolTableRecord
        Public Property Font As New FontDescriptor("", False, False, 0, 0)
    End Class

    Public Class DimStyleTableRecord
        Inherits SymbolTableRecord
        ''' <summary>The stand-in keeps no dimension variables, so there is nothing to copy but the name's owner.</summary>
        Public Sub CopyFrom(other As DBObject)
        End Sub
    End Class

    Public Class RegAppTableRecord
        Inherits SymbolTableRecord
    End Class

    Public Class LinetypeTableRecord
        Inherits SymbolTableRecord
    End Class

    Public Class Transaction
        Implements IDisposable
        Public Function GetObject(id As ObjectId, mode As OpenMode) As DBObject
            Return id.GetObject(mode)
        End Function
        ''' <summary>
        ''' openErased is ignored, so erased objects are returned too; AutoCAD throws for them when
        ''' it is False.
        ''' </summary>
        Public Function GetObject(id As ObjectId, mode As OpenMode, openErased As Boolean) As DBObject
            Return id.GetObject(mode)
        End Function
        Public Sub AddNewlyCreatedDBObject(obj As DBObject, add As Boolean)
        End Sub
        ''' <summary>
        ''' Commit and Dispose do nothing, so changes take effect at once and nothing is rolled
        ''' back; AutoCAD aborts a transaction that is disposed without a commit.
        ''' </summary>
        Public Sub Commit()
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class TransactionManager
        Public Function StartTransaction() As Transaction
            Return New Transaction
        End Function
    End Class

    Public Class Database
        Implements IDisposable
        Private nextHandle As Long = &H10
        Friend ReadOnly Blocks As New BlockTable, Layers As New LayerTable, Styles As New TextStyleTable,
            DimStyles As New DimStyleTable, RegApps As New RegAppTable, Linetypes As New LinetypeTable
        Public Property Clayer As ObjectId
        Public Property Textstyle As ObjectId
        Public Property Dimstyle As ObjectId
        Public Property Dimblk As ObjectId
        Public Property Ltscale As Double = 1
        Public ReadOnly Property TransactionManager As New DatabaseServices.TransactionManager

        ''' <summary>
        ''' Both arguments are ignored and the default tables and records are always built; in
        ''' AutoCAD, a database made with buildDefaultDrawing False starts empty for ReadDwgFile.
        ''' </summary>
        Public Sub New(buildDefaultDrawing As Boolean, noDocument As Boolean)
            For Each t As SymbolTable In {Blocks, Layers, Styles, DimStyles, RegApps, Linetypes}
                Register(t)
            Next
            For Each n In {"ByBlock", "ByLayer", "Continuous"}
                Linetypes.Add(New LinetypeTableRecord With {.Name = n})
            Next
            Blocks.Add(New BlockTableRecord With {.Name = BlockTableRecord.ModelSpace})
            Blocks.Add(New BlockTableRecord With {.Name = "*Paper_Space"})
            Clayer = Layers.Add(New LayerTableRecord With {.Name = "0", .LinetypeObjectId = Linetypes("Continuous")})
            Textstyle = Styles.Add(New TextStyleTableRecord With {.Name = "Standard"})
            Dimstyle = DimStyles.Add(New DimStyleTableRecord With {.Name = "Standard"})
            RegApps.Add(New RegAppTableRecord With {.Name = "ACAD"})
        End Sub

        Friend Sub Register(o As DBObject)
            If o.Db Is Me Then Return
            o.Db = Me
            o.HandleValue = nextHandle
            nextHandle += 1
        End Sub
        Friend Function LayerName(id As ObjectId) As String
            Return CType(id.Obj, LayerTableRecord).Name
        End Function
        Friend ReadOnly Property ModelSpace As BlockTableRecord
            Get
                Return CType(Blocks(BlockTableRecord.ModelSpace).Obj, BlockTableRecord)
            End Get
        End Property

        Public ReadOnly Property BlockTableId As ObjectId
            Get
                Return Blocks.ObjectId
            End Get
        End Property
        Public ReadOnly Property LayerTableId As ObjectId
            Get
                Return Layers.ObjectId
            End Get
        End Property
        Public ReadOnly Property TextStyleTableId As ObjectId
            Get
                Return Styles.ObjectId
            End Get
        End Property
        Public ReadOnly Property DimStyleTableId As ObjectId
            Get
                Return DimStyles.ObjectId
            End Get
        End Property
        Public ReadOnly Property RegAppTableId As ObjectId
            Get
                Return RegApps.ObjectId
            End Get
        End Property
        Public ReadOnly Property LinetypeTableId As ObjectId
            Get
                Return Linetypes.ObjectId
            End Get
        End Property
        ''' <summary>
        ''' This is always model space here; AutoCAD gives the paper space record when a layout is
        ''' current.
        ''' </summary>
        Public ReadOnly Property CurrentSpaceId As ObjectId
            Get
                Return ModelSpace.ObjectId
            End Get
        End Property

        ''' <summary>The current dimension style's settings, as a record outside the table.</summary>
        Public Function GetDimstyleData() As DimStyleTableRecord
            Return New DimStyleTableRecord With {.Name = CType(Dimstyle.Obj, DimStyleTableRecord).Name}
        End Function
        ''' <summary>
        ''' Does nothing, so the database's dimension settings never change; AutoCAD copies the
        ''' record's variables into the database.
        ''' </summary>
        Public Sub SetDimstyleData(record As DimStyleTableRecord)
        End Sub

        ''' <summary>No .lin file is here: the named linetype is added as a plain record.</summary>
        Public Sub LoadLineTypeFile(name As String, fileName As String)
            If Not Linetypes.Has(name) Then Linetypes.Add(New LinetypeTableRecord With {.Name = name})
        End Sub

        ''' <summary>Reads a drawing in the stand-in's text form (see DwgText.vb).</summary>
        Public Sub ReadDwgFile(fileName As String, share As IO.FileShare, allowCPConversion As Boolean, password As String)
            DwgText.Read(Me, fileName)
        End Sub

        ''' <summary>Copies entities into the block record ownerId, in this database.</summary>
        Public Sub DeepCloneObjects(ids As ObjectIdCollection, ownerId As ObjectId, mapping As IdMapping, deferTranslation As Boolean)
            ' deferTranslation is ignored, and no references inside the copies are translated.
            Dim owner = CType(ownerId.Obj, BlockTableRecord)
            For Each id In ids
                Dim c = CType(CType(id.Obj, Entity).Clone(), Entity)
                owner.AppendEntity(c)
                mapping.Pairs.Add(New IdPair(id, c.ObjectId, True, True))
            Next
        End Sub

        ''' <summary>Copies block definitions of another database into this one's block table, with the
        ''' blocks their references use and the layers their entities are on; or entities into a block record.</summary>
        Public Sub WblockCloneObjects(ids As ObjectIdCollection, ownerId As ObjectId, mapping As IdMapping, cloning As DuplicateRecordCloning, deferTranslation As Boolean)
            For Each id In ids
                Dim src = TryCast(id.Obj, BlockTableRecord)
                If src Is Nothing Then
                    Dim c = CloneEntity(CType(id.Obj, Entity), cloning)
                    CType(ownerId.Obj, BlockTableRecord).AppendEntity(c)
                    mapping.Pairs.Add(New IdPair(id, c.ObjectId, True, True))
                Else
                    Dim cloned As Boolean
                    Dim target = CloneBlock(src, cloning, cloned)
                    mapping.Pairs.Add(New IdPair(id, target.ObjectId, cloned, True))
                End If
            Next
        End Sub
        Private Function CloneBlock(src As BlockTableRecord, cloning As DuplicateRecordCloning, ByRef cloned As Boolean) As BlockTableRecord
            Dim target As BlockTableRecord
            cloned = True
            If Blocks.Has(src.Name) Then
                target = CType(Blocks(src.Name).Obj, BlockTableRecord)
                If cloning = DuplicateRecordCloning.Ignore Then cloned = False : Return target
                target.Entities.ForEach(Sub(e) e.Erase())
                target.DynamicProperties.Clear()
            Else
                target = New BlockTableRecord With {.Name = src.Name}
                Blocks.Add(target)
            End If
            For Each e In src.Entities.Where(Function(x) Not x.Erased)
                target.AppendEntity(CloneEntity(e, cloning))
            Next
            For Each p In src.DynamicProperties
                target.DynamicProperties.Add(p.Copy())
            Next
            Return target
        End Function
        Private Function CloneEntity(e As Entity, cloning As DuplicateRecordCloning) As Entity
            Dim c = CType(e.Clone(), Entity)
            If c.Layer IsNot Nothing AndAlso Not Layers.Has(c.Layer) AndAlso e.Db.Layers.Has(c.Layer) Then
                Dim l = CType(e.Db.Layers(c.Layer).Obj, LayerTableRecord)
                ' The copied layer always gets Continuous; AutoCAD would clone the source layer's
                ' own linetype along with the layer.
                Layers.Add(New LayerTableRecord With {.Name = l.Name, .Color = l.Color, .IsPlottable = l.IsPlottable, .LinetypeObjectId = Linetypes("Continuous")})
            End If
            Dim r = TryCast(c, BlockReference)
            If r IsNot Nothing AndAlso r.Block.Db IsNot Me Then r.Block = CloneBlock(r.Block, cloning, Nothing)
            Return c
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class PlotSettingsValidator
        Public Shared ReadOnly Property Current As New PlotSettingsValidator
        ''' <summary>"None" and the printers this machine has.</summary>
        Public Function GetPlotDeviceList() As Specialized.StringCollection
            ' Lists only the printers Windows has installed; AutoCAD's list also holds its plotter
            ' configuration files.
            Dim list As New Specialized.StringCollection From {"None"}
            Try
                For Each p As String In Printing.PrinterSettings.InstalledPrinters
                    list.Add(p)
                Next
            Catch ex As System.Exception
            End Try
            Return list
        End Function
    End Class

    Public Class SymbolUtilityServices
        Public Shared Function GetBlockModelSpaceId(db As Database) As ObjectId
            Return db.CurrentSpaceId
        End Function
    End Class
End Namespace
