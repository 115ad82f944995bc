' Stand-in for AutoCAD's Autodesk.AutoCAD.EditorInput: the Editor's prompts are answered from the
' command line (see CommandLine in Application.vb). Answers: a point "x,y[,z]" (or "@dx,dy" from
' the base point); an entity by its handle (as the host prints it) or "last", optionally followed by
' the picked point; a selection as handles, "all" or "last"; numbers, keywords and strings as typed.
' An empty line is Enter (None); the end of input is Cancel.
Imports System.Globalization
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry

Namespace Autodesk.AutoCAD.EditorInput
    ''' <summary>
    ''' Imitates AutoCAD's editor prompts, taking each answer from CommandLine.Ask instead of
    ''' interactive picking. A missing answer is Cancel, and a blank answer is None.
    ''' </summary>
    Public Enum PromptStatus
        None = 5000
        OK = 5100
        [Error] = -5001
        Cancel = -5002
    End Enum

    Public Class PromptOptions
        Public Property Message As String
        Public Sub New(message As String)
            Me.Message = message
        End Sub
    End Class

    Public Class PromptPointOptions
        Inherits PromptOptions
        Public Property AllowNone As Boolean
        Public Property BasePoint As Point3d
        Public Property UseBasePoint As Boolean
        Public Sub New(message As String)
            MyBase.New(message)
        End Sub
    End Class

    Public Class PromptEntityOptions
        Inherits PromptOptions
        Public Sub New(message As String)
            MyBase.New(message)
        End Sub
    End Class

    Public Class PromptSelectionOptions
        Public Property MessageForAdding As String = "Select objects:"
    End Class

    Public Class PromptResult
        Public Property Status As PromptStatus
        Public Property StringResult As String
    End Class

    Public Class PromptPointResult
        Inherits PromptResult
        Public Property Value As Point3d
    End Class

    Public Class PromptEntityResult
        Inherits PromptResult
        Public Property ObjectId As ObjectId
        Public Property PickedPoint As Point3d
    End Class

    Public Class PromptIntegerResult
        Inherits PromptResult
        Public Property Value As Integer
    End Class

    Public Class PromptDoubleResult
        Inherits PromptResult
        Public Property Value As Double
    End Class

    Public Class PromptSelectionResult
        Public Property Status As PromptStatus
        Public Property Value As SelectionSet
    End Class

    Public Class SelectedObject
        Public ReadOnly Property ObjectId As ObjectId
        Friend Sub New(id As ObjectId)
            ObjectId = id
        End Sub
    End Class

    Public Class SelectionSet
        Implements IEnumerable
        Private ReadOnly ids As ObjectId()
        Friend Sub New(ids As IEnumerable(Of ObjectId))
            Me.ids = ids.ToArray()
        End Sub
        Public ReadOnly Property Count As Integer
            Get
                Return ids.Length
            End Get
        End Property
        Public Function GetObjectIds() As ObjectId()
            Return CType(ids.Clone(), ObjectId())
        End Function
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return ids.Select(Function(id) New SelectedObject(id)).GetEnumerator()
        End Function
    End Class

    Public Class Editor
        Private implied As ObjectId() = {}

        ''' <summary>
        ''' Always the identity matrix, so input is taken as world coordinates; AutoCAD returns the
        ''' current UCS.
        ''' </summary>
        Public ReadOnly Property CurrentUserCoordinateSystem As Matrix3d
            Get
                Return Matrix3d.Displacement(New Vector3d(0, 0, 0))
            End Get
        End Property

        Public Sub WriteMessage(message As String, ParamArray parameter As Object())
            CommandLine.Write(If(parameter.Length = 0, message, String.Format(message, parameter)))
        End Sub

        Private Shared Function Status(answer As String) As PromptStatus
            Return If(answer Is Nothing, PromptStatus.Cancel, If(answer.Trim() = "", PromptStatus.None, PromptStatus.OK))
        End Function

        Private Shared Function ParsePoint(text As String, basePoint As Point3d?, ByRef p As Point3d) As Boolean
            Dim rel = text.StartsWith("@")
            Dim parts = text.TrimStart("@"c).Split(","c)
            Dim v(2) As Double
            If parts.Length < 2 OrElse parts.Length > 3 Then Return False
            For i = 0 To parts.Length - 1
                If Not Double.TryParse(parts(i), NumberStyles.Float, CultureInfo.InvariantCulture, v(i)) Then Return False
            Next
            Dim b = If(rel AndAlso basePoint.HasValue, basePoint.Value, New Point3d(0, 0, 0))
            p = New Point3d(b.X + v(0), b.Y + v(1), b.Z + v(2))
            Return True
        End Function

        Public Function GetPoint(message As String) As PromptPointResult
            Return GetPoint(New PromptPointOptions(message))
        End Function
        ''' <summary>
        ''' AllowNone is ignored, so an empty answer gives None even when it is False; AutoCAD would
        ''' prompt again.
        ''' </summary>
        Public Function GetPoint(options As PromptPointOptions) As PromptPointResult
            Dim answer = CommandLine.Ask(options.Message)
            Dim r As New PromptPointResult With {.Status = Status(answer), .StringResult = answer}
            Dim p As Point3d
            If r.Status = PromptStatus.OK Then
                If ParsePoint(answer.Trim(), If(options.UseBasePoint, options.BasePoint, New Point3d?), p) Then r.Value = p Else r.Status = PromptStatus.Error
            End If
            Return r
        End Function

        Private Shared Function ModelSpace() As BlockTableRecord
            Return Application.DocumentManager.MdiActiveDocument.Database.ModelSpace
        End Function
        ''' <summary>A model-space entity by handle, or "last" for the newest.</summary>
        Private Shared Function Find(word As String) As ObjectId
            Dim live = ModelSpace().Entities.Where(Function(e) Not e.Erased)
            If word.Equals("last", StringComparison.OrdinalIgnoreCase) Then Return If(live.Any(), live.Last().ObjectId, ObjectId.Null)
            Dim found = live.FirstOrDefault(Function(e) e.Handle.ToString().Equals(word, StringComparison.OrdinalIgnoreCase))
            Return If(found Is Nothing, ObjectId.Null, found.ObjectId)
        End Function

        Public Function GetEntity(message As String) As PromptEntityResult
            Return GetEntity(New PromptEntityOptions(message))
        End Function
        Public Function GetEntity(options As PromptEntityOptions) As PromptEntityResult
            Dim answer = CommandLine.Ask(options.Message)
            Dim r As New PromptEntityResult With {.Status = Status(answer), .StringResult = answer}
            If r.Status <> PromptStatus.OK Then Return r
            Dim words = answer.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
            r.ObjectId = Find(words(0))
            Dim p As Point3d
            If r.ObjectId = ObjectId.Null Then
                r.Status = PromptStatus.Error
            ElseIf words.Length > 1 AndAlso ParsePoint(words(1), Nothing, p) Then
                r.PickedPoint = p
            Else
                r.PickedPoint = CType(r.ObjectId.Obj, Entity).Points().FirstOrDefault()
            End If
            Return r
        End Function

        Public Function GetSelection() As PromptSelectionResult
            Return GetSelection(New PromptSelectionOptions)
        End Function
        Public Function GetSelection(options As PromptSelectionOptions) As PromptSelectionResult
            Dim answer = CommandLine.Ask(options.MessageForAdding)
            If answer Is Nothing Then Return New PromptSelectionResult With {.Status = PromptStatus.Cancel}
            If answer.Trim().Equals("all", StringComparison.OrdinalIgnoreCase) Then Return SelectAll()
            Dim ids = answer.Split({" "c, ","c}, StringSplitOptions.RemoveEmptyEntries).Select(AddressOf Find).Where(Function(id) id <> ObjectId.Null).Distinct().ToList()
            Return Selection(ids)
        End Function
        Private Shared Function Selection(ids As IEnumerable(Of ObjectId)) As PromptSelectionResult
            If Not ids.Any() Then Return New PromptSelectionResult With {.Status = PromptStatus.Error}
            Return New PromptSelectionResult With {.Status = PromptStatus.OK, .Value = New SelectionSet(ids)}
        End Function
        Public Function SelectAll() As PromptSelectionResult
            Return Selection(ModelSpace().Entities.Where(Function(e) Not e.Erased).Select(Function(e) e.ObjectId).ToList())
        End Function
        ''' <summary>What was selected before the command ran (SetImpliedSelection).</summary>
        Public Function SelectImplied() As PromptSelectionResult
            Return Selection(implied.Where(Function(id) id <> ObjectId.Null))
        End Function
        Public Sub SetImpliedSelection(ids As ObjectId())
            implied = If(ids, {})
        End Sub

        ''' <summary>
        ''' An answer that is not a number gives Error here; AutoCAD reports that a number is needed
        ''' and prompts again.
        ''' </summary>
        Public Function GetDouble(message As String) As PromptDoubleResult
            Dim answer = CommandLine.Ask(message)
            Dim r As New PromptDoubleResult With {.Status = Status(answer), .StringResult = answer}
            Dim v As Double
            If r.Status = PromptStatus.OK Then
                If Double.TryParse(answer, NumberStyles.Float, CultureInfo.InvariantCulture, v) Then r.Value = v Else r.Status = PromptStatus.Error
            End If
            Return r
        End Function
        Public Function GetInteger(message As String) As PromptIntegerResult
            Dim answer = CommandLine.Ask(message)
            Dim r As New PromptIntegerResult With {.Status = Status(answer), .StringResult = answer}
            Dim v As Integer
            If r.Status = PromptStatus.OK Then
                If Integer.TryParse(answer, NumberStyles.Integer, CultureInfo.InvariantCulture, v) Then r.Value = v Else r.Status = PromptStatus.Error
            End If
            Return r
        End Function
        Public Function GetString(message As String) As PromptResult
            Dim answer = CommandLine.Ask(message)
            Return New PromptResult With {.Status = If(answer Is Nothing, PromptStatus.Cancel, PromptStatus.OK), .StringResult = answer}
        End Function
        ''' <summary>The answer is the keyword it names, whole or by its start.</summary>
        Public Function GetKeywords(message As String, ParamArray globalKeywords As String()) As PromptResult
            Dim answer = CommandLine.Ask(message & " [" & String.Join("/", globalKeywords) & "]")
            Dim r As New PromptResult With {.Status = Status(answer)}
            If r.Status = PromptStatus.OK Then
                r.StringResult = If(globalKeywords.FirstOrDefault(Function(k) k.Equals(answer, StringComparison.OrdinalIgnoreCase)),
                    globalKeywords.FirstOrDefault(Function(k) k.StartsWith(answer, StringComparison.OrdinalIgnoreCase)))
                If r.StringResult Is Nothing Then r.Status = PromptStatus.Error
            End If
            Return r
        End Function
    End Class
End Namespace
