''' <summary>The activation engine of frmActivate. frmActivate only creates it; there is no
''' activation code in this product, and nothing here makes or checks a key.</summary>
Public Class MSTechSecurityEngine
End Class

''' <summary>The offers frmActivate holds. frmActivate only creates it; it holds nothing yet.</summary>
Public Class Offers
End Class
