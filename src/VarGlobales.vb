' Globals shared between forms; Skin reads appath and sets Main_Pathdll for Dossier.
Imports System

Module VarGlobales
    Public appath, Dossier_foldername, Dossier_folderpath, Dossier_foldericon, Main_Pathdll, Mode, PathStartMenu, Couleur As String
    Public Finish As Boolean = False
End Module
