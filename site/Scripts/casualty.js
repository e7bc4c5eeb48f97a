// Client side of Casualty > Billing (jQuery, jQuery UI's datepicker and dialog).

function ShowError(kind, text) {
    $('#divMessage').removeClass().addClass(kind).text(text).stop(true, true).show().delay(4000).fadeOut();
}

function SetBillNo(no) {
    $('#lblBillNo').text(no);
}

// The grid's footer fields (their ids end in the control's name).
function foot(name) {
    return $('[id$=_' + name + ']');
}

function amount(name) {
    return parseFloat(String(foot(name).val()).replace(/,/g, '')) || 0;
}

// Keeps the read-only footer amounts in step with Units, Rate, Disc % and Co %.
function footAmounts() {
    var gross = amount('txtUnits') * amount('txtRate');
    var disc = gross * amount('txtDiscPercentage') / 100;
    var net = gross - disc;
    foot('txtDiscAmount').val(disc.toFixed(2));
    foot('txtNetAmount').val(net.toFixed(2));
    foot('txtCopaymentAmount').val((net * amount('txtCoPaymentPerc') / 100).toFixed(2));
}

// A keyup picker: lists what Lookup.ashx finds for the typed text; a click fills the field and calls pick(row).
function picker(input, kind, pick) {
    input.off('.picker').on('keyup.picker', function (e) {
        if (e.which === 13 || e.which === 9) return;
        $('.Picker').remove();
        if ($.trim(input.val()) === '') return;
        $.getJSON('Lookup.ashx', { kind: kind, term: input.val(), scheme: $('#hidScheme').val() }, function (rows) {
            $('.Picker').remove();
            var list = $('<ul class="Picker"></ul>').css({ top: input.offset().top + input.outerHeight(), left: input.offset().left });
            $.each(rows, function (i, row) {
                $('<li></li>').text(row.name).on('mousedown', function () {
                    input.val(row.name);
                    pick(row);
                    list.remove();
                }).appendTo(list);
            });
            if (rows.length) list.appendTo('body');
        });
    }).on('blur.picker', function () { $('.Picker').remove(); });
}

function DrawPicker() {
    picker(foot('TxtProcedurelist'), 'procedure', function (row) {
        foot('hidFootprocedureCode').val(row.code);
        foot('txtRate').val(Number(row.rate).toFixed(2));
        footAmounts();
    });
    picker(foot('txtDoctorlist'), 'doctor', function (row) { foot('hidFootDoctorCode').val(row.code); });
    picker(foot('txtDiscAuthority'), 'authority', function (row) { foot('hidDiscAuthorityCode').val(row.code); });
    picker($('#txtDoctor'), 'doctor', function (row) { $('#HidDocCode').val(row.code); });
    $('[id$=_txtUnits], [id$=_txtRate], [id$=_txtDiscPercentage], [id$=_txtCoPaymentPerc]').off('.amount').on('keyup.amount change.amount', footAmounts);
}

// A patient without insurance pays no co-payment.
function disable_coper() {
    foot('txtCoPaymentPerc').val('0.00').prop('readonly', true);
    foot('chkInsured').prop('checked', false);
    footAmounts();
}

// Shows the patient's summary once a patient is loaded.
function patientinfo() {
    $('#DivPat').toggle($.trim($('#DivPat').text()) !== '');
}

function ShowPrintDialog() {
    $('#divconfirmation').dialog({
        modal: true,
        buttons: {
            Yes: function () { $(this).dialog('close'); window.print(); },
            No: function () { $(this).dialog('close'); }
        }
    });
}

function numericOnly(e) {
    var c = e.which || e.keyCode;
    return c < 32 || (c >= 48 && c <= 57) || c === 46;
}

// A discount authority is named only for a discount.
function checkvalid() {
    return amount('txtDiscPercentage') > 0;
}

// Loads the patient whose number was entered: always on Enter, on leaving the field only a number not yet loaded.
function searchPatient(e) {
    var box = $('#txtPatientID');
    if (e.type === 'change' && box.val() === box.data('searched')) return;
    box.data('searched', box.val());
    $('#txtId').val(box.val());
    $('#btSearch').click();
}

// Runs after the page and after every partial postback.
function pageLoad() {
    DrawPicker();
    patientinfo();
    $('#txtPatientID').off('.patient').on('keydown.patient', function (e) {
        if (e.which === 13) { e.preventDefault(); searchPatient(e); }
    }).on('change.patient', searchPatient);
    $('#txtDate').prop('readonly', true).datepicker({ dateFormat: 'dd/mm/yy' });
    $('#tblBills tbody tr').off('click').on('click', function () {
        $('#hidBillSlno').val($(this).find('.BillSlno').first().val());
        $('#hidBillDate').val($.trim($(this).children('td').eq(3).text()));
        $('#btnLoad').click();
    });
}
