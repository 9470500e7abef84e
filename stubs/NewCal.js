// STAND-IN for the date picker that the program takes from outside code (NewCal), which is not part
// of this project. NewCal(id, format) opens a small box beside the input that the id names (by id,
// else by id suffix), where the user picks or types a date; it is written into the input as
// dd/mm/yyyy, the only format that this page asks for.
function NewCal(id, format) {
    var input = document.getElementById(id) || document.querySelector('[id$="' + id + '"]');
    var old = document.getElementById('NewCalBox');
    if (old) old.parentNode.removeChild(old);
    var box = document.createElement('span');
    box.id = 'NewCalBox';
    var picker = document.createElement('input');
    picker.type = 'date';
    var parts = input.value.split('/');
    if (parts.length == 3) picker.value = parts[2] + '-' + parts[1] + '-' + parts[0];
    picker.onchange = function () {
        var ymd = picker.value.split('-');
        if (ymd.length != 3) return;
        input.value = ymd[2] + '/' + ymd[1] + '/' + ymd[0];
        box.parentNode.removeChild(box);
    };
    box.appendChild(picker);
    input.parentNode.insertBefore(box, input.nextSibling);
    picker.focus();
}
