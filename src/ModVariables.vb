''' <summary>
''' Shares module-wide state, two user records and four late-bound Object fields, and declares a
''' three-member download enum.
''' </summary>
Module ModVariables
    Public CurrentUserRecord As cspVarSetup.clsVarSetup.userRecord
    Public SessionUserRecord As cspVarSetup.clsVarSetup.userRecord


    Friend clsHook As Object
    Friend clsGoodoc As Object
    Friend clsDdocdoc As Object
    Friend Medihome As Object

End Module

Public Enum eSuClientDownLoad
    [Default]
    All
    Computer
End Enum
