' Form class declared with no members, properties or handlers of its own.
Option Explicit On 
Option Strict On

Public Class frmBusy

End Class
