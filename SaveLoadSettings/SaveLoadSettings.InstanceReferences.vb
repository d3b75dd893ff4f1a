''' <summary>
''' Holds the single shared instance of each settings class so that the classes can reach one
''' another.
''' </summary>
Module InstanceReferences
    Friend FunctionsClass As Functions
    Friend SaveSettingsClass As SaveSettings
    Friend LoadSettingsClass As LoadSettings
End Module
