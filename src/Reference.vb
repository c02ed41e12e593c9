' Two public enumerations whose members carry explicit consecutive integer values starting at
' zero.
Option Strict Off
Option Explicit On


Public Enum eIconType
    
    mtHelp = 0
    
    mtWarning = 1
    
    mtError = 2
    
    mtBlock = 3
    
    mtExit = 4
    
    mtCheck = 5
End Enum

Public Enum eMessagesType
    
    mtOk = 0
    
    mtYesNo = 1
    
    mtOkCance = 2
End Enum
