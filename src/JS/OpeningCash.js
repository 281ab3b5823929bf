// Opening Cash screen: the functions that the page's code calls (ShowError, setPageNation, NewCal)
// and the row click that picks an entry of the list for Update and Delete.

function ShowError(title, message) {
    $('<div></div>').text(message).dialog({
        title: title,
        modal: true,
        buttons: { OK: function () { $(this).dialog('close'); } },
        close: function () { $(this).remove(); }
    });
}

// Pages the list, once the document is ready: a full postback runs it ahead of the list.
function setPageNation() {
    $(function () {
        if (!$.fn.dataTable.isDataTable('#tblsearch')) {
            $('#tblsearch').DataTable();
        }
    });
}

function NewCal(id, format) {
    var formats = { ddmmyyyy: 'dd/mm/yy' };
    $('#' + id).datepicker({ dateFormat: formats[format] }).datepicker('show');
}

$(setPageNation);

// A cancelled entry ("C") puts a value into chidden, which the Save, Update and Delete handlers refuse.
$(document).on('click', '#tblsearch tbody tr', function () {
    var row = $(this);
    $('#slnoTxt').val(row.find('#opslnohiddden').val());
    $('#dateTxt').val(row.find('#opdatehidden').val());
    $('#AmountTxt').val(row.find('#opamnthidden').val());
    $('#chidden').val(row.find('#cancelhidden').val() === 'C' ? 'C' : '');
    if ($('#hidDeleteRight').val() === 'Y') {
        $('#DeleteBtn').show();
    }
});
