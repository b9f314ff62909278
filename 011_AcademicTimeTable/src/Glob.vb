''' <summary>
''' Module-wide fields that any code in the project can read or write without qualification. The
''' three Date fields start at the default Date value, most Object fields start as an empty string
''' or zero, and edittablename and ttblot start unset.
''' </summary>
Module Glob
    Public vstartedon As Date
    Public ttfrom As Date
    Public ttto As Date
    Public vsccode As Object = ""
    Public vprgcode As Object = ""
    Public vpname As Object = ""
    Public vblot As Object = ""
    Public vslotl As Object = ""
    Public vbcode As Object = ""
    Public vhrsreq As Object = 0
    Public vhrsavail As Object = 0
    Public vdaysavail As Object = 0
    Public vvenue As Object = ""
    Public vtopics As Object = ""
    Public vpplot As Object = ""
    Public vppcodes As Object = ""
    Public vslotcodes As Object = ""
    Public vempcodes As Object = ""
    Public vtiming As Object = ""
    Public vdays As Object = ""
    Public vstaffs As Object = ""
    Public vsubjects As Object = ""
    Public voffs As Object = ""
    Public edittablename As Object
    Public ttblot As String

End Module
