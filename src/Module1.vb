''' <summary>
''' Holds values shared by the forms: a data folder under the user's ApplicationData, with
''' subfolders for parameters, updates, account and temporary files and the files inside them, plus
''' server and mail settings.
''' </summary>
Module Module1
    ''' <summary>
    ''' Form8's feedback mail reports this value.
    ''' </summary>
    Public version As String = "2.2"
    Public dosrepertoire As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\Lormerix downloaders\"
    ''' <summary>
    ''' dosrepertoire already ends with a backslash, so these paths contain two consecutive
    ''' separators, which Windows file APIs accept.
    ''' </summary>
    Public dosparamètre As String = dosrepertoire & "\paramètre\"
    Public dosmisajour As String = dosrepertoire & "\mis a jours\"
    Public doscompte As String = dosrepertoire & "\compte\"
    Public ipsite As String = "http://logiciels.app.example:81/"
    Public ipserver As String = ""
    Public passftp As String = ""
    Public passmail As String = ""
    Public passmail2 As String = ""
    ''' <summary>
    ''' Form9 loads and deletes images in the imges subfolder of this folder.
    ''' </summary>
    Public dostemps As String = dosrepertoire & "\temps\"
    Public connecter As String = doscompte & "\connecter.txt"
    Public compte As String = doscompte & "\compte.txt"
    Public setting As String = dosparamètre & "setting.txt"
    Public setting2 As String = dosparamètre & "setting2.txt"
    Public setting3 As String = dosparamètre & "setting3.txt"
    Public nomutilisateur As String = ""
    Public dldos As String = ""
    Public startpage As String = dosrepertoire & "startpage.txt"
    ''' <summary>
    ''' Same file name as startpage, but in the parameter folder rather than directly in
    ''' dosrepertoire.
    ''' </summary>
    Public startpage2 As String = dosparamètre & "startpage.txt"
    Public dev As Integer = 0
End Module
