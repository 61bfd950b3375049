' Stand-in for the JetTracker class of the third-party JetComNet library (the JetPay client).
' JetPay.vb only creates one and calls nothing on it, so it has no other members.
Public Class JetTracker
End Class
