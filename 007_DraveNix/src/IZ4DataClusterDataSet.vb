' IZ4DataClusterDataSet: the data set the cluster window's designer (Form1) places behind a BindingSource that
' nothing reads.
Public Class IZ4DataClusterDataSet
    Inherits DataSet
End Class
