Imports Autodesk.AutoCAD.DatabaseServices
''' <summary>
''' The object being edited: Modul_suathepMC keeps it here, and the edit forms (Frm_Suathephinh,
''' Frm_TKTmodifile) replace it.
''' </summary>
Public Module Module_Suathep
    Public IDname As ObjectId
End Module
