''' <summary>The program's settings, behind My.Settings; it holds none, since every setting is read from appSettings.</summary>
Partial Friend NotInheritable Class Settings
    Inherits Global.System.Configuration.ApplicationSettingsBase

    Public Shared ReadOnly Property [Default] As Settings = CType(Synchronized(New Settings()), Settings)
End Class
