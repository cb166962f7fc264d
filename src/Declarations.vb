''' <summary>
''' Friend members of this module are visible throughout this assembly but not to other assemblies.
''' </summary>
Module Declarations
'**************************** Application Summary *****************************
'                   Name = WFAcars
'             Description = Supports MSFS Worldflight ACARS activity
'************************** End Application Summary ***************************

    'Mandatoy trial period definition
    Friend Const AppExpires As Boolean = False
    Friend Const ExpiryDate As Date = #12/31/2006#

    'Version Numbers
    Friend Const AppVersion As String = "1.3"
    Friend Const AppDevStatus As String = ""

    'Application Descriptors
    Friend Const AppTitle As String = "WFAcars"
    ''' <summary>
    ''' Both literals join into one compile-time constant; keep the line continuation if the text is
    ''' split further.
    ''' </summary>
    Friend Const AppDescription As String = "Enables MSFS pilots to use the Worldflight ACARS facility. " & _
    "This version is freeware. No warranty is given or implied. All rights reserved."
    Friend Const AppCompany As String = "-"
    Friend Const AppProduct As String = "WFAcars.exe"
    Friend Const AppCopyright As String = "Copyright © Sample Author 2006."
    Friend Const AppTrademark As String = "-"
End Module
