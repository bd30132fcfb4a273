// The "please wait" bar shown while the sign-in form posts back.
var waitBar = {
    showPleaseWait: function () { $('#waitBar').show(); },
    hidePleaseWait: function () { $('#waitBar').hide(); }
};
