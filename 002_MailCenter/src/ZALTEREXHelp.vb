''' <summary>
''' The user guide of the MailCenterHelp part, opened from MailCenter's Help menus.
''' </summary>
<System.Runtime.InteropServices.ComVisible(True)> _
Public Class ZALTEREXHelp
    Inherits Mail_Center_Help.ZALTEREXHelp
End Class
