Partial Class clsLabelWithBar

End Class
