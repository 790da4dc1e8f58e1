// Pagination plug-in for DataTables: the page's lists are not paged (SetDataTable), so it adds nothing.
