' Stand-in for the Infragistics Windows Forms controls: placeholder
