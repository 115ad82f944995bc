' Serves as the plugin's AutoCAD entry point and shared toolkit. When AutoCAD loads the assembly
' it calls Initialize, which runs SetThis. SetThis caches the assembly name, its folder and the
' product registry root that LoadApp reads, and then runs the Module_System setup routines. The
' class also keeps one shared transaction: acTrans_open starts it on the active drawing's
' database, BlockTable_open and MyDimStyle work inside it, and nothing is kept until acTrans_close
' commits it. The remaining members are short wrappers for the active document, the editor and
' messages.
Imports Autodesk.AutoCAD 'Include  AutoCad Namespace
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.EditorInput

Imports System.Reflection
Imports System.Drawing
Public Class MyCAD
    Implements Autodesk.AutoCAD.Runtime.IExtensionApplication
#Region "Varible"
    Private Shared _ThisPath As String
    Private Shared _ThisName As String
    Private Shared _RegistyRootKey As String
    ''' <summary>
    ''' This is a single transaction shared by every caller of acTrans_open. It stays open across
    ''' calls until acTrans_close runs, and _isOpen_acTrans tells whether it is live.
    ''' </summary>
    Private Shared _acTrans As Transaction
    Private Shared _isOpen_acTrans As Boolean = False
#End Region

#Region "Starup function for CAD"
    Public Sub Initialize() Implements Autodesk.AutoCAD.Runtime.IExtensionApplication.Initialize
        SetThis()
    End Sub

    Public Sub Terminate() Implements Autodesk.AutoCAD.Runtime.IExtensionApplication.Terminate

    End Sub
#End Region

#Region "Public Property"
    Public Shared ReadOnly Property ThisPath() As String
        Get
            Return (_ThisPath)
        End Get
    End Property

    Public Shared ReadOnly Property ThisName() As String
        Get
            Return (_ThisName)
        End Get
    End Property

    Public Shared ReadOnly Property ThisFullName() As String
        Get
            ' For folder D and assembly name N this gives D\N.dll, which is the LOADER path that
            ' LoadApp writes to the registry.
            Return (System.IO.Path.Combine(_ThisPath, _ThisName + ".dll"))
        End Get
    End Property

    Public Shared ReadOnly Property RegistyRootKey() As String
        Get
            Return (_RegistyRootKey)
        End Get
    End Property

#End Region

#Region "Initialize and check - environment"
    Public Shared Sub SetThis()
        Dim CrAssembly As Assembly
        CrAssembly = System.Reflection.Assembly.GetExecutingAssembly()
        _ThisName = CrAssembly.GetName().Name
        _ThisPath = System.IO.Path.GetDirectoryName(CrAssembly.Location)
        ' Product root key under HKEY_CURRENT_USER for the running AutoCAD. LoadApp opens its
        ' Applications subkey from here.
        _RegistyRootKey = HostApplicationServices.Current.RegistryProductRootKey
        ' These calls run only after the three fields above are set, so code reached from them
        ' already sees ThisName, ThisPath and RegistyRootKey filled.
        Module_System.subAddMenu()
        Module_System.Loadlayer()
        Module_System.Kiemtrafont()
        Module_System.ChenduongdanOP()

    End Sub
#End Region

#Region "Define Autoload"
    Public Shared ReadOnly Property acDoc() As Document
        Get
            Return Application.DocumentManager.MdiActiveDocument
        End Get
    End Property

    Public Shared ReadOnly Property acCurDb() As Database
        Get
            Return acDoc.Database
        End Get
    End Property

    Public Shared ReadOnly Property acTrans() As Transaction
        Get
            Return _acTrans
        End Get
    End Property

    Public Shared ReadOnly Property isOpen_acTrans() As Boolean
        Get
            Return _isOpen_acTrans
        End Get
    End Property

    ''' <summary>
    ''' Returns True both when it starts a transaction and when one is already open, so repeated
    ''' calls do not stack transactions. It returns False only if StartTransaction throws an AutoCAD
    ''' exception.
    ''' </summary>
    Public Shared Function acTrans_open() As Boolean
        Try
            If Not _isOpen_acTrans Then
                _acTrans = acCurDb.TransactionManager.StartTransaction()
                _isOpen_acTrans = True
            End If
            Return True
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Commits before disposing so that changes made through acTrans are kept, then clears the flag
    ''' so the next acTrans_open starts fresh. With no open transaction it just returns True.
    ''' </summary>
    Public Shared Function acTrans_close() As Boolean
        Try
            If _isOpen_acTrans Then
                _acTrans.Commit()
                _acTrans.Dispose()
                _acTrans = Nothing
                _isOpen_acTrans = False
            End If
            Return True
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Opens the shared transaction if needed and returns model space open for write. The
    ''' transaction is left open, so the caller must end it with acTrans_close, and any AutoCAD
    ''' exception yields Nothing.
    ''' </summary>
    Public Shared Function BlockTable_open() As BlockTableRecord
        Try
            If Not _isOpen_acTrans Then acTrans_open()
            Dim acBlkTbl As BlockTable
            acBlkTbl = acTrans.GetObject(acDoc.Database.BlockTableId, OpenMode.ForRead)
            Dim acBlkTblRec As BlockTableRecord
            acBlkTblRec = acTrans.GetObject(acBlkTbl(BlockTableRecord.ModelSpace), OpenMode.ForWrite)
            Return acBlkTblRec
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            Return Nothing
        End Try
    End Function

    Public Shared ReadOnly Property acEd() As Editor
        Get
            Return acDoc.Editor
        End Get
    End Property

    Public Shared ReadOnly Property ThisDrawing()
        Get
            Return Application.AcadApplication.ActiveDocument
        End Get
    End Property
#End Region

#Region "Define Dialoge"
    Public Shared Function SentMessage(ByVal thongbao As String) As Boolean
        Dim returnOK As Boolean
        Try
            acEd.WriteMessage(vbLf & thongbao)
            returnOK = True

        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            returnOK = False
        End Try
        Return returnOK
    End Function

    Public Shared Function SentAlert(ByVal thongbao As String) As Boolean
        Dim returnOK As Boolean
        Try
            Application.ShowAlertDialog(thongbao)
            returnOK = True
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            returnOK = False
        End Try
        Return returnOK
    End Function

    Public Shared Function SentCommand(ByVal strcommand As String) As Boolean
        '#-----<<D_Sub>>-------#
        ' SENT COMMAND to AutoCad
        '#-----END<<D_Sub>>-----#
        Dim returnOK As Boolean
        Try
            ' The string is queued and runs after control returns to AutoCAD, not before this call
            ' returns, so True means only that it was queued.
            acDoc.SendStringToExecute(strcommand, True, False, False)
            returnOK = True
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            returnOK = False
        End Try
        Return returnOK
    End Function
#End Region

End Class
