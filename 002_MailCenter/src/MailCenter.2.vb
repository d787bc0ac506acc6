Imports System.ServiceModel
Imports System.Drawing.Drawing2D
Partial Public Class MailCenter
    Inherits System.Windows.Forms.Form
End Class
