''' <summary>
''' Declares the about window class; FeatureTests reads its product-name label.
''' </summary>
Public Class AboutBox

End Class
