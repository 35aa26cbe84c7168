Imports System.Web.SessionState

' The page reads the signed-in user from the session; the host gives a handler a session only when it asks for one.
Partial Class LabResult_CultureAndSensitivityResultEntry
    Implements IRequiresSessionState
End Class
