// The pages' client functions: the lookup popups and the search page's pick.

// Opens the URL in a secondary window.
function popSecondary(url) {
    window.open(url, 'secondary', 'width=640,height=480,resizable=yes,scrollbars=yes');
}

// Opens the URL in a large secondary window.
function popSecondaryLarge(url) {
    window.open(url, 'secondary', 'width=960,height=680,resizable=yes,scrollbars=yes');
}

// The search page's pick: sets the field of that id in the opener's form to the value and closes the popup.
// The field is found by its id alone: the form's name (aspnetForm) is not rendered by every ASP.NET.
function returnLookup(formName, fieldId, value) {
    window.opener.document.getElementById(fieldId).value = value;
    window.close();
}
