int stub_dummy;
