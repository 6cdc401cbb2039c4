This is a marker file of the precompiled site: the page itself is the class ASP.hk_pendingcleaningrequest_aspx in bin/App.dll. Do not delete it.
