''' <summary>
''' Each class stores itself here from its constructor, and the last instance constructed wins.
''' </summary>
Module InstanceReferences
    Friend MainWindowClass As MainWindow
    Friend ImportDataClass As ImportData
    Friend UpdateGUIClass As UpdateGUI
    Friend BrowserFunctionsClass As BrowserFunctions
    Friend IColorTableClass As IColorTable
    Friend RegisterClass As Register
    Friend INIFilesClass As INIFiles
End Module
