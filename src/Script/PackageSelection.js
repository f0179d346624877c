// Client side of the Patient Wise Package Selection screen. Handlers are bound on body, since the
// update panel replaces its content at each postback.

// Shows a message of the server's scripts in div#divErrorMessage.
function ShowError(title, message) {
    var box = $('#divErrorMessage');
    box.empty().append($('<b>').text(title + ': '), $('<span>').text(message), ' ',
        $('<button type="button">OK</button>').click(function () { box.hide(); })).show();
}

// Lets the user pick a date into the field, written as dd/MM/yyyy.
function NewCal(fieldId, format) {
    var field = $('#' + fieldId);
    if (field.next('.calPicker').length) return;
    var picker = $('<input type="date" class="calPicker" />').insertAfter(field);
    picker.on('change', function () {
        var part = this.value.split('-');
        if (part.length == 3) field.val(part[2] + '/' + part[1] + '/' + part[0]).trigger('change');
        picker.remove();
    }).on('blur', function () { picker.remove(); }).focus();
}

$(document).ready(function () {
    // Enter in a field runs only what the page binds to it, not the form's default button (btnSave).
    $('body').on('keydown', 'input[type=text]', function (event) {
        if (event.keyCode == 13) event.preventDefault();
    });
    // The end date comes from the start date and the duration (page method GetEndDate).
    $('body').on('input change', '#txtDuration, #txtStdate', function () {
        $.ajax({
            type: 'POST', url: location.pathname + '/GetEndDate', contentType: 'application/json; charset=utf-8', dataType: 'json',
            data: JSON.stringify({ paramData: { StDate: $('#txtStdate').val(), Duration: $('#txtDuration').val() } }),
            success: function (result) { $('#txtEndDate').val(result.d.Enddate == 'N' ? '' : result.d.Enddate); }
        });
    });
    // The visible Save runs the server's save (btSave) instead of its own submit.
    $('body').on('click', '#btnSave', function (event) {
        event.preventDefault();
        $('#btSave').trigger('click');
    });
    $('body').on('click', '#btnClose, #btnDialogClose', function (event) {
        event.preventDefault();
        window.close();
    });
});
