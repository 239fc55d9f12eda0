WSCRIPT ds.vbs
