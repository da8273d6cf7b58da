/* Shared helpers of the insurance screens: messages, key filters and the date picker. */

/* Shows a message on the page, titled by its kind ('Warning' or 'Info'). */
function ShowError(kind, message) {
    var box = $('#divShowError');
    if (!box.length) {
        box = $('<div id="divShowError" role="alert" style="position: fixed; top: 10px; left: 50%; margin-left: -200px; width: 400px; z-index: 100; padding: 8px; border: 1px solid #888; border-radius: 5px; background: #fffbe6;">' +
            '<strong></strong> <span></span> <button type="button" style="float: right;">OK</button></div>').appendTo('body');
        box.on('click', 'button', function () { box.hide(); });
    }
    box.attr('class', 'ShowError' + kind);
    box.find('strong').text(kind + ':');
    box.find('span').text(message);
    box.show();
}

/* Key filter: digits and one decimal point, a leading minus when allowNegative; mode 'B'
   (a receipt number) also takes the '/' of "year/number". */
function decimalOnly(event, allowNegative, mode) {
    var key = event.which || event.keyCode;
    if (key < 32) return true;
    var ch = String.fromCharCode(key);
    var value = (event.target || event.srcElement).value;
    if (ch >= '0' && ch <= '9') return true;
    if (ch === '.' && mode !== 'B') return value.indexOf('.') < 0;
    if (ch === '-' && allowNegative) return value.indexOf('-') < 0;
    if (ch === '/' && mode === 'B') return value.indexOf('/') < 0;
    return false;
}

/* Key filter: letters and spaces only. */
function ValidAlphabet(event) {
    var key = event.which || event.keyCode;
    if (key < 32) return true;
    return /[A-Za-z ]/.test(String.fromCharCode(key));
}

function toUpper(el) {
    el.value = el.value.toUpperCase();
}

/* Opens jQuery UI's date picker on the box, dates written as dd/mm/yyyy. */
function NewCal(id, format) {
    $('#' + id).datepicker({ dateFormat: 'dd/mm/yy' }).datepicker('show');
}
