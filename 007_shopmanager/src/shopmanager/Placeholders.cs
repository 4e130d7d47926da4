// Placeholders for the forms that the screen issues build. Until its issue is done, each stands as an empty Form with the
// constructor (and the static members) its callers use, and nothing more; the issue replaces its line here.
using System;
using System.Windows.Forms;

namespace shopmanager
{
}
